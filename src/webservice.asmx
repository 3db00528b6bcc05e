<%@ WebService Class="Pessoal.webservice, Pessoal" %>
