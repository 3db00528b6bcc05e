<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GestorDocumentos
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    'It can be modified using the Gizmox WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.txtFicheiro = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEmissor = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTitulo = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocDatePicker = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.btnSave = New Gizmox.WebGUI.Forms.Button()
        Me.txtNumero = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.FilePickerForNewDocument = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.ListaCategorias1 = New Pessoal.ListaCategorias()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtNumero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(3, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(442, 405)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gestão de Documentos da Categoria X"
        Me.GroupBox1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Location = New System.Drawing.Point(5, 142)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(431, 253)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Documentos Existentes"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BorderStyle = CType(3, Gizmox.WebGUI.Forms.BorderStyle)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(425, 234)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(4, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(431, 117)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Novo Documento"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 191.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 43.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 1.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtFicheiro, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEmissor, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtTitulo, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.DocDatePicker, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSave, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNumero, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 2, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 1.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(420, 92)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Assunto:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Emissor:"
        '
        'txtFicheiro
        '
        Me.txtFicheiro.AllowDrag = False
        Me.txtFicheiro.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtFicheiro.Location = New System.Drawing.Point(63, 59)
        Me.txtFicheiro.Name = "txtFicheiro"
        Me.txtFicheiro.Size = New System.Drawing.Size(185, 20)
        Me.txtFicheiro.TabIndex = 4
        Me.txtFicheiro.Text = "Clique para escolher o ficheiro"
        '
        'txtEmissor
        '
        Me.txtEmissor.AllowDrag = False
        Me.txtEmissor.Location = New System.Drawing.Point(63, 31)
        Me.txtEmissor.Name = "txtEmissor"
        Me.txtEmissor.Size = New System.Drawing.Size(185, 20)
        Me.txtEmissor.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(297, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Nº:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Ficheiro:"
        '
        'txtTitulo
        '
        Me.txtTitulo.AllowDrag = False
        Me.txtTitulo.Location = New System.Drawing.Point(63, 3)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(185, 20)
        Me.txtTitulo.TabIndex = 0
        '
        'DocDatePicker
        '
        Me.DocDatePicker.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.TableLayoutPanel1.SetColumnSpan(Me.DocDatePicker, 2)
        Me.DocDatePicker.CustomFormat = "dd-MM-yyyy"
        Me.DocDatePicker.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.DocDatePicker.Location = New System.Drawing.Point(326, 31)
        Me.DocDatePicker.Name = "DocDatePicker"
        Me.DocDatePicker.Size = New System.Drawing.Size(83, 20)
        Me.DocDatePicker.TabIndex = 3
        '
        'btnSave
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.btnSave, 2)
        Me.btnSave.CustomTemplate = "BtGravarComTexto_Style"
        Me.btnSave.Location = New System.Drawing.Point(326, 59)
        Me.btnSave.Name = "btnSave"
        Me.TableLayoutPanel1.SetRowSpan(Me.btnSave, 2)
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Gravar"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Gravar")
        '
        'txtNumero
        '
        Me.txtNumero.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtNumero.CurrentValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNumero.CurrentValueChanged = False
        Me.txtNumero.Location = New System.Drawing.Point(326, 3)
        Me.txtNumero.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtNumero.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(39, 20)
        Me.txtNumero.TabIndex = 1
        Me.txtNumero.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Left
        Me.txtNumero.UpDownAlign = Gizmox.WebGUI.Forms.LeftRightAlignment.Left
        Me.txtNumero.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(254, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Publicar em:"
        '
        'FilePickerForNewDocument
        '
        '
        'ListaCategorias1
        '
        Me.ListaCategorias1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ListaCategorias1.Location = New System.Drawing.Point(3, 3)
        Me.ListaCategorias1.Name = "ListaCategorias1"
        Me.ListaCategorias1.Size = New System.Drawing.Size(442, 48)
        Me.ListaCategorias1.TabIndex = 1
        '
        'GestorDocumentos
        '
        Me.Controls.Add(Me.ListaCategorias1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Size = New System.Drawing.Size(449, 465)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.txtNumero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents DocDatePicker As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents txtTitulo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEmissor As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FilePickerForNewDocument As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents txtFicheiro As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnSave As Gizmox.WebGUI.Forms.Button
    Friend WithEvents GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents txtNumero As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents ListaCategorias1 As Pessoal.ListaCategorias
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
