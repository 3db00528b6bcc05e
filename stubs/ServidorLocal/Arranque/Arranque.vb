' Starts the local stand-ins of the outside services (SIOE, IGEFE, SIGA, SIGE access control, lesson summaries, the school's SMTP server) on the addresses the program's settings name, for a run of the program (start.sh).
Imports System.Configuration

Module Arranque

    ''' <summary>Argument: the program's settings file (Pessoal.exe.config). Serves until the process ends.</summary>
    Sub Main(args As String())
        Dim cfg = ConfigurationManager.OpenMappedExeConfiguration(New ExeConfigurationFileMap With {.ExeConfigFilename = args(0)}, ConfigurationUserLevel.None).AppSettings.Settings
        Dim servidores As New List(Of ServidoresLocais.ServidorLocal) From {
            New ServidoresLocais.ServidorSIOE(cfg("SIOEPublicServiceUrl").Value),
            New ServidoresLocais.ServidorIGEFE(cfg("IGEFEUrl").Value),
            New ServidoresLocais.ServidorSIGA(cfg("SIGA_UrlBase").Value),
            New ServidoresLocais.ServidorSIGE(cfg("SIGEUrl").Value),
            New ServidoresLocais.ServidorSumarios(cfg("SumariosUrl").Value)}
        For Each s In servidores
            s.Start()
        Next
        Dim smtp As New SmtpStandIn.ServidorSmtp(CInt(cfg("SmtpPorta").Value), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "recebidos", "smtp"))
        Console.WriteLine("SIOE " & cfg("SIOEPublicServiceUrl").Value & ", IGEFE " & cfg("IGEFEUrl").Value & ", SIGA " & cfg("SIGA_UrlBase").Value & ", SIGE " & cfg("SIGEUrl").Value & ", sumários " & cfg("SumariosUrl").Value & ", SMTP 127.0.0.1:" & smtp.Porta)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
