<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PE36
#Region "region Dispose"

        ''' <summary> 
        ''' Clean up any resources being used. 
        ''' </summary> 
        ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param> 
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso (components IsNot Nothing) Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

#End Region

#Region "region InitializeComponent"

        Private components As System.ComponentModel.IContainer

        ''' <remarks> 
        ''' Required for Windows.Forms Class Composition Designer support 
        ''' </remarks> 
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Me.cmdReport = New Gizmox.WebGUI.Forms.Button()
            Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip(Me.components)
            Me.SuspendLayout()
            '
            'cmdReport
            '
            Me.cmdReport.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
            Me.cmdReport.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
            Me.cmdReport.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
            Me.cmdReport.CustomStyle = "F"
            Me.cmdReport.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
            Me.cmdReport.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
            Me.cmdReport.ForeColor = System.Drawing.Color.White
            Me.cmdReport.Location = New System.Drawing.Point(0, 0)
            Me.cmdReport.Name = "cmdReport"
            Me.cmdReport.Size = New System.Drawing.Size(40, 26)
            Me.cmdReport.TabIndex = 0
            Me.cmdReport.Text = "PE036"
            Me.ToolTip1.SetToolTip(Me.cmdReport, "Imprimir Guia de Descontos")
            '
            'PE36
            '
            Me.Controls.Add(Me.cmdReport)
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
            Me.Size = New System.Drawing.Size(40, 26)
            Me.ResumeLayout(False)

        End Sub

#End Region

#Region "region Component Declarations"
        Friend WithEvents cmdReport As Gizmox.WebGUI.Forms.Button
        Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

#End Region
End Class
