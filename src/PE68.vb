' Builds a PE068 error report from a block of text and delivers it either as a download or as a
' file on disk. GenerateReport puts the text into a one-row table, binds it and an empty logo
' table to the Crystal report, and exports to PDF or Word. GravaMostraErrosNaActualizacao calls it
' with PDF and copies the stream to a file path. OpenFicheiro sends an existing file to the user
' as PDF.
Imports System.IO
Imports System.Data.SqlClient
Imports InovarDal
Imports InovarDal.Utils
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Public Class PE68
    Inherits UserControlBase

    Public Sub OpenFicheiro(Caminho As String, NomeFicheiro As String)
        Me.SendFile(Caminho, NomeFicheiro, InovarMais.Core.Shared.DownloadContentType.PDF)
    End Sub

    Public Sub GravaMostraErrosNaActualizacao(erros As String, nomeFicheiro As String)

        ' The format is always PDF, so GenerateReport does not return Nothing on this path.
        Using MS As Stream = GenerateReport(erros, InovarMais.Core.Shared.DownloadContentType.PDF)
            ' In VB the bound MS.Length gives one more element than the stream length, and only
            ' the first MS.Length bytes are written.
            Dim bytestream(Convert.ToInt32(MS.Length)) As Byte
            MS.Read(bytestream, 0, Convert.ToInt32(MS.Length))

            Dim sQuery As String = nomeFicheiro

            Try
                ' nomeFicheiro is used as the full target path, and FileMode.Create replaces any
                ' file already there.
                Using oFileStream As New FileStream(sQuery, FileMode.Create, FileAccess.ReadWrite)

                    oFileStream.Write(bytestream, 0, Convert.ToInt32(MS.Length))
                    oFileStream.Flush()
                End Using

            Catch ex As Exception
                Throw
            End Try
        End Using


    End Sub

    Public Function GenerateReport(erros As String, formato As InovarMais.Core.Shared.DownloadContentType) As Stream
        Dim SQLDataTable As New DataTable
        SQLDataTable.Columns.Add("Tipo", GetType(String))
        SQLDataTable.Columns.Add("Processo", GetType(Integer))
        SQLDataTable.Columns.Add("Nome", GetType(String))
        SQLDataTable.Columns.Add("Observacoes", GetType(String))
        SQLDataTable.AcceptChanges()

        ' The whole error text goes into Observacoes of a single row, with empty Tipo and Nome and
        ' a Processo of 0.
        SQLDataTable.Rows.Add("", 0, "", erros)
        SQLDataTable.AcceptChanges()


        Using report As New PE068_Relatorio_Erros_Texto
            ' The first subreport gets a table with the four image columns but no rows, so it
            ' binds with no logos.
            Dim dtTMP As New DataTable
            dtTMP.Columns.Add("SecretariaRegional", GetType(Byte()))
            dtTMP.Columns.Add("EscolaDireita", GetType(Byte()))
            dtTMP.Columns.Add("EscolaEsquerda", GetType(Byte()))
            dtTMP.Columns.Add("EscolaCentro", GetType(Byte()))
            report.Subreports(0).Database.Tables(0).SetDataSource(dtTMP)


            report.Database.Tables(0).SetDataSource(SQLDataTable)

            ' The origin label is fixed, so every report from this control is marked as coming
            ' from the update.
            report.DataDefinition.FormulaFields("OrigemRelatorio").Text = "'" & "ACTUALIZAÇÃO" & "'"
            report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE068'"

            If formato = InovarMais.Core.Shared.DownloadContentType.PDF Then
                Return report.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
            ElseIf formato = InovarMais.Core.Shared.DownloadContentType.WORD Then
                Return report.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.WordForWindows)
            Else
                ' Any format other than PDF or WORD yields Nothing, so callers passing other
                ' formats must check for it.
                Return Nothing
            End If
        End Using
    End Function
End Class
