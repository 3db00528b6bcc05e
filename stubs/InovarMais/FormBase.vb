' Stand-in for the shared core library's web base form (InovarMais.Core.Web.FormBase).
Namespace Global.InovarMais.Core.Web
    Public Class FormBase
        Inherits Gizmox.WebGUI.Forms.Form
    End Class

    Public Class UserControlBase
        Inherits Gizmox.WebGUI.Forms.UserControl
    End Class
End Namespace
