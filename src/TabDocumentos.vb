Imports Gizmox.WebGUI.Forms

''' <summary>The staff record's documents tab: the documents panel (FrmDocumentos) of the staff member, by NIF.</summary>
Public Class TabDocumentos
    Inherits UserControlWithAnoLectivo

    Friend WithEvents FrmDocumentos1 As New FrmDocumentos With {.Dock = DockStyle.Fill}

    Public Sub New()
        Controls.Add(FrmDocumentos1)
    End Sub

    ''' <summary>Shows the documents of the staff member with this NIF.</summary>
    Public Sub PopulateForm(NIF As String)
        FrmDocumentos1.NifFuncionario = If(IsNumeric(NIF), CInt(NIF), 0)
    End Sub

    ''' <summary>Read-only (False) or editable (True): the panel's controls follow, the tab itself stays visible.</summary>
    Public Sub SetEnabledTo_2(state As Boolean)
        For Each c As Control In FrmDocumentos1.Controls
            c.Enabled = state
        Next
    End Sub

End Class
