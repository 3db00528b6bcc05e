' Placeholder so the stand-in project builds before the stand-ins arrive.
