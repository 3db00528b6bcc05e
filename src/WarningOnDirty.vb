Imports System.Windows.Forms

''' <summary>
''' Warns that a screen has unsaved changes: once any watched field changes, the save control
''' (SetWarningControl) takes the warning look until SetOriginalWarningControlTemplate puts the
''' original back after saving. Filling the screen in code runs between SetWarningsToEnableTo(False)
''' and SetWarningsToEnableTo(True), so it does not count as a change.
''' </summary>
Public Class WarningOnDirty

    Private _ControloAviso As Gizmox.WebGUI.Forms.Control
    Private _TemplateOriginal As String
    Private _Template As String = "AlertGravar"
    Private _AvisosAtivos As Boolean = True
    Private _IsInEditMode As Boolean

    ''' <summary>True while there are unsaved changes; setting it True gives the warning at once.</summary>
    Public Property IsInEditMode As Boolean
        Get
            Return _IsInEditMode
        End Get
        Set(value As Boolean)
            If value Then MarcaAlterado() Else SetOriginalWarningControlTemplate()
        End Set
    End Property

    Public Sub SetWarningControl(ByVal Controlo As Gizmox.WebGUI.Forms.Control)
        _ControloAviso = Controlo
        _TemplateOriginal = Controlo.CustomTemplate
    End Sub

    ''' <summary>The name of the warning look, a routine of the control's styler ("AlertGravarOK", ...).</summary>
    Public Sub SetWarningCostumeTemplate(ByVal Template As String)
        _Template = Template
    End Sub

    ''' <summary>Back to no unsaved changes: the save control gets its own look again.</summary>
    Public Sub SetOriginalWarningControlTemplate()
        _IsInEditMode = False
        MostraTemplate(_TemplateOriginal)
    End Sub

    Public Sub SetWarningsToEnableTo(ByVal Ativos As Boolean)
        _AvisosAtivos = Ativos
    End Sub

    ''' <summary>Watches the fields of these controls and of every control inside them.</summary>
    Public Sub SetControlsToHandlerWhenDirty(ByVal ParamArray Controlos As Gizmox.WebGUI.Forms.Control())
        For Each Controlo As Control In Controlos
            Liga(Controlo, True)
        Next
    End Sub

    ''' <summary>Stops watching this control (and the controls inside it).</summary>
    Public Sub RemoveControlToHandlerWhenDirty(ByVal Controlo As Control)
        Liga(Controlo, False)
    End Sub

    Private Sub Liga(ByVal Controlo As Control, ByVal Ligar As Boolean)
        If Controlo Is _ControloAviso Then Return
        ' Removed first, so watching a control twice still warns once per change.
        RemoveHandler Controlo.TextChanged, AddressOf Alterou
        If Ligar AndAlso TypeOf Controlo Is TextBoxBase Then AddHandler Controlo.TextChanged, AddressOf Alterou
        If TypeOf Controlo Is CheckBox Then
            RemoveHandler CType(Controlo, CheckBox).CheckedChanged, AddressOf Alterou
            If Ligar Then AddHandler CType(Controlo, CheckBox).CheckedChanged, AddressOf Alterou
        ElseIf TypeOf Controlo Is RadioButton Then
            RemoveHandler CType(Controlo, RadioButton).CheckedChanged, AddressOf Alterou
            If Ligar Then AddHandler CType(Controlo, RadioButton).CheckedChanged, AddressOf Alterou
        ElseIf TypeOf Controlo Is ComboBox Then
            RemoveHandler CType(Controlo, ComboBox).SelectedIndexChanged, AddressOf Alterou
            If Ligar Then AddHandler CType(Controlo, ComboBox).SelectedIndexChanged, AddressOf Alterou
        ElseIf TypeOf Controlo Is DateTimePicker Then
            RemoveHandler CType(Controlo, DateTimePicker).ValueChanged, AddressOf Alterou
            If Ligar Then AddHandler CType(Controlo, DateTimePicker).ValueChanged, AddressOf Alterou
        ElseIf TypeOf Controlo Is NumericUpDown Then
            RemoveHandler CType(Controlo, NumericUpDown).ValueChanged, AddressOf Alterou
            If Ligar Then AddHandler CType(Controlo, NumericUpDown).ValueChanged, AddressOf Alterou
        ElseIf TypeOf Controlo Is CheckedListBox Then
            RemoveHandler CType(Controlo, CheckedListBox).ItemCheck, AddressOf Alterou
            If Ligar Then AddHandler CType(Controlo, CheckedListBox).ItemCheck, AddressOf Alterou
        ElseIf TypeOf Controlo Is DataGridView Then
            Dim Grelha As DataGridView = CType(Controlo, DataGridView)
            RemoveHandler Grelha.CellValueChanged, AddressOf Alterou
            RemoveHandler Grelha.UserDeletedRow, AddressOf Alterou
            If Ligar Then
                AddHandler Grelha.CellValueChanged, AddressOf Alterou
                AddHandler Grelha.UserDeletedRow, AddressOf Alterou
            End If
            Return
        End If
        For Each Filho As Control In Controlo.Controls
            Liga(Filho, Ligar)
        Next
    End Sub

    Private Sub Alterou(ByVal sender As Object, ByVal e As EventArgs)
        If _AvisosAtivos Then MarcaAlterado()
    End Sub

    Private Sub MarcaAlterado()
        _IsInEditMode = True
        MostraTemplate(_Template)
    End Sub

    Private Sub MostraTemplate(ByVal Template As String)
        If _ControloAviso Is Nothing Then Return
        _ControloAviso.CustomTemplate = Template
        _ControloAviso.ForceApply()
    End Sub
End Class
