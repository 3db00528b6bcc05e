' Stand-in for the shared staff dashboard (PessoalDashboard): staff and absence figures of the month from the Pessoal database,
' with the user's "do not show on entry" preference.
Imports System.Windows.Forms
Imports MySqlConnector

Namespace Global.PessoalDashboard

    Public Interface IPreferences
        Function GetNaoMostrarAoEntrar() As Boolean
        Sub SetNaoMostrarAoEntrar(val As Boolean)
    End Interface

    Public Class ParametrosLigacaoBD
        Public ReadOnly Property ConnectionString As String

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub
    End Class

    Public Class JShowDash
        Inherits Gizmox.WebGUI.Forms.Form

        Public Event Miminized()
        Public Event FinishedPopulating()

        Private ReadOnly _pref As IPreferences
        Private ReadOnly _bd As ParametrosLigacaoBD
        Private ReadOnly _ano As Integer
        Private ReadOnly _mes As Integer
        Public ReadOnly Property Grid As New Gizmox.WebGUI.Forms.DataGridView With {.Name = "dgDados", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private ReadOnly chkNaoMostrar As New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkNaoMostrar", .Text = "Não mostrar ao entrar", .Dock = DockStyle.Bottom}
        Private ReadOnly btnMinimizar As New Gizmox.WebGUI.Forms.Button With {.Name = "btnMinimizar", .Text = "Minimizar", .Dock = DockStyle.Bottom}

        ''' <summary>True when Populate found no staff and no absences.</summary>
        Public Property NaoTemREgistos As Boolean = True

        Public Sub New(ip As String, pref As IPreferences, bd As ParametrosLigacaoBD, ano As Integer, mes As Integer)
            _pref = pref
            _bd = bd
            _ano = ano
            _mes = mes
            Text = "Dashboard " & mes.ToString("00") & "/" & ano
            Width = 480
            Height = 320
            Controls.AddRange(New Control() {Grid, chkNaoMostrar, btnMinimizar})
            chkNaoMostrar.Checked = pref IsNot Nothing AndAlso pref.GetNaoMostrarAoEntrar()
            AddHandler chkNaoMostrar.CheckedChanged, Sub(s, e) _pref?.SetNaoMostrarAoEntrar(chkNaoMostrar.Checked)
            AddHandler btnMinimizar.Click, Sub(s, e) RaiseEvent Miminized()
        End Sub

        ''' <summary>Staff by kind, and the absences of the month by type.</summary>
        Public Sub Populate()
            Dim dt As New DataTable
            Using cn As New MySqlConnection(_bd.ConnectionString)
                Using da As New MySqlDataAdapter("SELECT 'Funcionários' AS Indicador, COALESCE(Docente, '') AS Descricao, COUNT(*) AS Total FROM Pessoal GROUP BY Docente " &
                                                 "UNION ALL SELECT 'Faltas do mês', COALESCE(f.Descr, ''), COUNT(*) FROM FaltasFuncionario ff LEFT JOIN Faltas f ON f.Pk_Falta = ff.Id_Falta " &
                                                 "WHERE YEAR(ff.Data_Falta) = @ano AND MONTH(ff.Data_Falta) = @mes GROUP BY f.Descr", cn)
                    da.SelectCommand.Parameters.AddWithValue("@ano", _ano)
                    da.SelectCommand.Parameters.AddWithValue("@mes", _mes)
                    da.Fill(dt)
                End Using
            End Using
            Grid.DataSource = dt
            NaoTemREgistos = dt.Rows.Count = 0
            RaiseEvent FinishedPopulating()
        End Sub
    End Class

End Namespace
