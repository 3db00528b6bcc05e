' Stand-in for Visual WebGUI's controls (Gizmox.WebGUI.Forms): each control is the System.Windows.Forms control of the same name,
' with the members only Visual WebGUI has; the grid columns share one base column, and every control implements the Control interface.
Imports SWF = System.Windows.Forms

Namespace Global.Gizmox.WebGUI.Forms

    Public Class GroupBox
        Inherits SWF.GroupBox
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth
        Public Property BorderStyle As BorderStyle Implements Control.BorderStyle
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class CheckBox
        Inherits SWF.CheckBox
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth
        Public Property BorderStyle As BorderStyle Implements Control.BorderStyle
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>Shows its whole text as the browser does (TextFit), also once its neighbours are placed.</summary>
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            TextFit.Widen(Me)
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            TextFit.Widen(Me)
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class Label
        Inherits SWF.Label
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        Private _borderStyle As BorderStyle
        Private _borderColor As BorderColor
        Private _borderWidth As BorderWidth

        ''' <summary>The border, drawn in BorderColor and BorderWidth when they are given, else as the nearest WinForms border.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderColor As BorderColor
            Get
                Return _borderColor
            End Get
            Set(value As BorderColor)
                _borderColor = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderWidth As BorderWidth
            Get
                Return _borderWidth
            End Get
            Set(value As BorderWidth)
                _borderWidth = value
                ApplyBorder()
            End Set
        End Property

        Private Sub ApplyBorder()
            MyBase.BorderStyle = If(_borderColor Is Nothing, BorderStyles.ToWinForms(_borderStyle), SWF.BorderStyle.None)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As SWF.PaintEventArgs)
            MyBase.OnPaint(e)
            BorderStyles.Paint(Me, e.Graphics, _borderStyle, _borderColor, _borderWidth)
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class Panel
        Inherits SWF.Panel
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        Private _borderStyle As BorderStyle
        Private _borderColor As BorderColor
        Private _borderWidth As BorderWidth

        ''' <summary>The border, drawn in BorderColor and BorderWidth when they are given, else as the nearest WinForms border.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderColor As BorderColor
            Get
                Return _borderColor
            End Get
            Set(value As BorderColor)
                _borderColor = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderWidth As BorderWidth
            Get
                Return _borderWidth
            End Get
            Set(value As BorderWidth)
                _borderWidth = value
                ApplyBorder()
            End Set
        End Property

        Private Sub ApplyBorder()
            MyBase.BorderStyle = If(_borderColor Is Nothing, BorderStyles.ToWinForms(_borderStyle), SWF.BorderStyle.None)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As SWF.PaintEventArgs)
            MyBase.OnPaint(e)
            BorderStyles.Paint(Me, e.Graphics, _borderStyle, _borderColor, _borderWidth)
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class FlowLayoutPanel
        Inherits SWF.FlowLayoutPanel
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>Shows its radio buttons and check boxes whole (TextFit). A column that neither wraps nor scrolls holds its controls
        ''' one under the other with no space between, as the screens that use it are designed (a teacher's Profissional tab: Mono's
        ''' margins ran its five sections 12 px past the panel, which cut the last, the Cessação row, to a sliver).</summary>
        Protected Overrides Sub OnLayout(e As SWF.LayoutEventArgs)
            TextFit.Fit(Me)
            If Not WrapContents AndAlso Not AutoScroll AndAlso Not AutoSize AndAlso FlowDirection = SWF.FlowDirection.TopDown Then
                For Each c As SWF.Control In Controls
                    If c.Margin.Vertical > 0 Then c.Margin = New SWF.Padding(c.Margin.Left, 0, c.Margin.Right, 0)
                Next
            End If
            MyBase.OnLayout(e)
        End Sub

        Private _borderStyle As BorderStyle
        Private _borderColor As BorderColor
        Private _borderWidth As BorderWidth

        ''' <summary>The border, drawn in BorderColor and BorderWidth when they are given, else as the nearest WinForms border.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderColor As BorderColor
            Get
                Return _borderColor
            End Get
            Set(value As BorderColor)
                _borderColor = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderWidth As BorderWidth
            Get
                Return _borderWidth
            End Get
            Set(value As BorderWidth)
                _borderWidth = value
                ApplyBorder()
            End Set
        End Property

        Private Sub ApplyBorder()
            MyBase.BorderStyle = If(_borderColor Is Nothing, BorderStyles.ToWinForms(_borderStyle), SWF.BorderStyle.None)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As SWF.PaintEventArgs)
            MyBase.OnPaint(e)
            BorderStyles.Paint(Me, e.Graphics, _borderStyle, _borderColor, _borderWidth)
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class TableLayoutPanel
        Inherits SWF.TableLayoutPanel
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        Private _borderStyle As BorderStyle
        Private _borderColor As BorderColor
        Private _borderWidth As BorderWidth

        ''' <summary>The border, drawn in BorderColor and BorderWidth when they are given, else as the nearest WinForms border.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderColor As BorderColor
            Get
                Return _borderColor
            End Get
            Set(value As BorderColor)
                _borderColor = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderWidth As BorderWidth
            Get
                Return _borderWidth
            End Get
            Set(value As BorderWidth)
                _borderWidth = value
                ApplyBorder()
            End Set
        End Property

        Private Sub ApplyBorder()
            MyBase.BorderStyle = If(_borderColor Is Nothing, BorderStyles.ToWinForms(_borderStyle), SWF.BorderStyle.None)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As SWF.PaintEventArgs)
            MyBase.OnPaint(e)
            BorderStyles.Paint(Me, e.Graphics, _borderStyle, _borderColor, _borderWidth)
        End Sub

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class PictureBox
        Inherits SWF.PictureBox
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth

        Private _borderStyle As BorderStyle
        ''' <summary>The border; WinForms draws the nearest of its own three.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                MyBase.BorderStyle = BorderStyles.ToWinForms(value)
            End Set
        End Property
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class ListBox
        Inherits SWF.ListBox
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth

        Private _borderStyle As BorderStyle
        ''' <summary>The border; WinForms draws the nearest of its own three.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                MyBase.BorderStyle = BorderStyles.ToWinForms(value)
            End Set
        End Property
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class CheckedListBox
        Inherits SWF.CheckedListBox
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth

        Private _borderStyle As BorderStyle
        ''' <summary>The border; WinForms draws the nearest of its own three.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                MyBase.BorderStyle = BorderStyles.ToWinForms(value)
            End Set
        End Property
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class SplitContainer
        Inherits SWF.SplitContainer
        Implements Control
        Public Property AllowDrag As Boolean

        ''' <summary>Panel2, shown under Panel1, takes from Panel1 the height its controls run past its bottom, so that they show whole
        ''' (JTempoServico's absence row, designed to end at 51 px in a panel of 43 px inside its borders, under the absences grid).</summary>
        Public Shadows Property Panel2Collapsed As Boolean
            Get
                Return MyBase.Panel2Collapsed
            End Get
            Set(value As Boolean)
                MyBase.Panel2Collapsed = value
                Dim falta = Panel2.Controls.Cast(Of SWF.Control)().Where(AddressOf Visibility.Own).Select(Function(c) c.Bottom).DefaultIfEmpty(0).Max() - Panel2.ClientSize.Height
                If Not value AndAlso Orientation = SWF.Orientation.Horizontal AndAlso falta > 0 Then SplitterDistance = Math.Max(Panel1MinSize, SplitterDistance - falta)
            End Set
        End Property
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth

        Private _borderStyle As BorderStyle
        ''' <summary>The border; WinForms draws the nearest of its own three.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                MyBase.BorderStyle = BorderStyles.ToWinForms(value)
            End Set
        End Property
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class TreeView
        Inherits SWF.TreeView
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth

        Private _borderStyle As BorderStyle
        ''' <summary>The border; WinForms draws the nearest of its own three.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                MyBase.BorderStyle = BorderStyles.ToWinForms(value)
            End Set
        End Property
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class RadioButton
        Inherits SWF.RadioButton
        Implements Control
        Public Property BorderStyle As BorderStyle Implements Control.BorderStyle
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>Shows its whole text as the browser does (TextFit), also once its neighbours are placed.</summary>
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            TextFit.Widen(Me)
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            TextFit.Widen(Me)
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class LinkLabel
        Inherits SWF.LinkLabel
        Implements Control
        Public Property BorderStyle As BorderStyle Implements Control.BorderStyle
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>Whether the browser handles the click by itself; the desktop always raises LinkClicked.</summary>
        Public Property ClientMode As Boolean
        ''' <summary>The address opened when the link is clicked.</summary>
        Public Property Url As String = ""

        Public Shadows Event LinkClicked As LinkLabelLinkClickedEventHandler

        Protected Overrides Sub OnLinkClicked(e As SWF.LinkLabelLinkClickedEventArgs)
            MyBase.OnLinkClicked(e)
            RaiseEvent LinkClicked(Me, New LinkLabelLinkClickedEventArgs(e.Link))
            If Url <> "" Then Process.Start(Url)
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class NumericUpDown
        Inherits SWF.NumericUpDown
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth

        Private _borderStyle As BorderStyle
        ''' <summary>The border; WinForms draws the nearest of its own three.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                MyBase.BorderStyle = BorderStyles.ToWinForms(value)
            End Set
        End Property
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>The value the user has typed or chosen.</summary>
        Public Property CurrentValue As Decimal
            Get
                Return Value
            End Get
            Set(value As Decimal)
                Me.Value = value
            End Set
        End Property

        ''' <summary>Whether the value changed since the last round trip.</summary>
        Public Property CurrentValueChanged As Boolean

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class TabControl
        Inherits SWF.TabControl
        Implements Control
        Implements System.ComponentModel.ISupportInitialize
        Public Property BorderStyle As BorderStyle Implements Control.BorderStyle
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>Every page added, in order: where a hidden page goes back when shown.</summary>
        Friend ReadOnly Pages As New List(Of SWF.TabPage)

        Protected Overrides Sub OnControlAdded(e As SWF.ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is SWF.TabPage AndAlso Not Pages.Contains(e.Control) Then Pages.Add(CType(e.Control, SWF.TabPage))
        End Sub

        ''' <summary>The selected page.</summary>
        Public Property SelectedItem As SWF.TabPage
            Get
                Return SelectedTab
            End Get
            Set(value As SWF.TabPage)
                SelectedTab = value
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            ResumeLayout()
        End Sub

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class TabPage
        Inherits SWF.TabPage
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth

        Private _borderStyle As BorderStyle
        ''' <summary>The border; WinForms draws the nearest of its own three.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                MyBase.BorderStyle = BorderStyles.ToWinForms(value)
            End Set
        End Property
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>The tip shown over the page's tab.</summary>
        Public Property HeaderToolTip As String
            Get
                Return ToolTipText
            End Get
            Set(value As String)
                ToolTipText = value
            End Set
        End Property

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Private _visible As Boolean = True
        Private _tabs As TabControl
        ''' <summary>A hidden page comes off its tab strip and comes back in its place when shown, as in WebGUI.</summary>
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If value = _visible Then Return
                _visible = value
                If Not value Then _tabs = TryCast(Parent, TabControl)
                If _tabs Is Nothing Then Return
                Dim mostrada = _tabs.SelectedTab
                If value Then _tabs.TabPages.Insert(_tabs.Pages.TakeWhile(Function(p) p IsNot Me).Count(Function(p) _tabs.TabPages.Contains(p)), Me) Else _tabs.TabPages.Remove(Me)
                ' Mono's strip keeps the selected number: the page on show is marked again, or, where it went, the page marked is shown.
                If mostrada Is Nothing Then Return
                If mostrada IsNot Me Then _tabs.SelectedTab = mostrada Else If _tabs.SelectedTab IsNot Nothing Then CType(_tabs.SelectedTab, SWF.Control).Visible = True
            End Set
        End Property
        Public Shadows Sub Show()
            Visible = True
        End Sub
        Public Shadows Sub Hide()
            Visible = False
        End Sub
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class TextBox
        Inherits SWF.TextBox
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth

        Private _borderStyle As BorderStyle
        ''' <summary>The border; WinForms draws the nearest of its own three.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                MyBase.BorderStyle = BorderStyles.ToWinForms(value)
            End Set
        End Property
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>Raised when the user presses Enter in the box.</summary>
        Public Event EnterKeyDown As KeyEventHandler
        Public Shadows Event KeyPress As KeyPressEventHandler

        ''' <summary>The rule the text must follow; text that breaks it is refused when the user leaves the box.</summary>
        Public Property Validator As TextBoxValidation

        Private _tip As SWF.ToolTip

        Protected Overrides Sub OnKeyDown(e As SWF.KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = SWF.Keys.Enter Then RaiseTypedTextChanged() : RaiseEvent EnterKeyDown(Me, New KeyEventArgs(e.KeyData))
        End Sub

        Private _userInput As Integer, _typedTextChanged As Boolean

        Protected Overrides Sub WndProc(ByRef m As SWF.Message)
            _userInput += 1
            Try
                MyBase.WndProc(m)
            Finally
                _userInput -= 1
            End Try
        End Sub

        ''' <summary>Text the user types raises TextChanged once it is entered (Enter or leaving the box), when WebGUI sent it to the server; text set in code, at once.</summary>
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            _typedTextChanged = _userInput > 0
            If Not _typedTextChanged Then MyBase.OnTextChanged(e)
        End Sub

        Private Sub RaiseTypedTextChanged()
            If _typedTextChanged Then _typedTextChanged = False : MyBase.OnTextChanged(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            RaiseTypedTextChanged()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As SWF.KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.KeyChar = ControlChars.Cr Then Return ' Enter raises EnterKeyDown alone, as in WebGUI
            Dim args As New KeyPressEventArgs(e.KeyChar) With {.Handled = e.Handled}
            RaiseEvent KeyPress(Me, args)
            e.KeyChar = args.KeyChar
            e.Handled = args.Handled
        End Sub

        Protected Overrides Sub OnValidating(e As System.ComponentModel.CancelEventArgs)
            If Validator IsNot Nothing AndAlso Text <> "" AndAlso Not Validator.IsValid(Text) Then
                e.Cancel = True
                If IsHandleCreated AndAlso MyBase.Visible Then
                    If _tip Is Nothing Then _tip = New SWF.ToolTip()
                    _tip.Show(Validator.Message, Me, 0, Height, 3000)
                End If
                Return
            End If
            MyBase.OnValidating(e)
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class UserControl
        Inherits SWF.UserControl
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>The request the screen runs in.</summary>
        Public ReadOnly Property Context As Common.Interfaces.IContext
            Get
                Return WebContext.Current
            End Get
        End Property

        ''' <summary>The user's session.</summary>
        Public ReadOnly Property Session As Common.Interfaces.ISessionHandle
            Get
                Return WebContext.Current
            End Get
        End Property

        Private _borderStyle As BorderStyle
        Private _borderColor As BorderColor
        Private _borderWidth As BorderWidth

        ''' <summary>The border, drawn in BorderColor and BorderWidth when they are given, else as the nearest WinForms border.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderColor As BorderColor
            Get
                Return _borderColor
            End Get
            Set(value As BorderColor)
                _borderColor = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderWidth As BorderWidth
            Get
                Return _borderWidth
            End Get
            Set(value As BorderWidth)
                _borderWidth = value
                ApplyBorder()
            End Set
        End Property

        Private Sub ApplyBorder()
            MyBase.BorderStyle = If(_borderColor Is Nothing, BorderStyles.ToWinForms(_borderStyle), SWF.BorderStyle.None)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As SWF.PaintEventArgs)
            MyBase.OnPaint(e)
            BorderStyles.Paint(Me, e.Graphics, _borderStyle, _borderColor, _borderWidth)
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Scroll bars when the controls pass the edges. Mono's ScrollControlIntoView, on a click or a layout, asks it
        ''' before scrolling the active control into view; it reads False there, as a browser leaves the page where it is.</summary>
        Public Overrides Property AutoScroll As Boolean
            Get
                Return MyBase.AutoScroll AndAlso New System.Diagnostics.StackFrame(1).GetMethod().Name <> "ScrollControlIntoView"
            End Get
            Set(value As Boolean)
                MyBase.AutoScroll = value
            End Set
        End Property

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class MonthCalendar
        Inherits SWF.MonthCalendar
        Implements Control
        Public Property BorderStyle As BorderStyle Implements Control.BorderStyle
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth
        Public Property CustomStyle As String = ""
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>The chosen date.</summary>
        Public Property Value As Date
            Get
                Return SelectionStart
            End Get
            Set(value As Date)
                SetDate(value)
            End Set
        End Property

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class Button
        Inherits SWF.Button
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth
        Public Property BorderStyle As BorderStyle Implements Control.BorderStyle
        Public Property CustomStyle As String = ""
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>Mono draws no text in a button whose inner box is lower than a line (MenuSIOE's 21 px bar buttons); a browser's button shows it, so the text may take the whole height.</summary>
        Public Sub New()
            Padding = New SWF.Padding(0, -4, 0, -4)
        End Sub

        ''' <summary>Shows its whole text as the browser does (TextFit), also when its parent takes its designed size.</summary>
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            TextFit.Widen(Me)
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent IsNot Nothing Then AddHandler Parent.Resize, Sub() TextFit.Widen(Me)
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class ComboBox
        Inherits SWF.ComboBox
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth
        Public Property BorderStyle As BorderStyle Implements Control.BorderStyle
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>Selects the item whose key is the value, which is first turned into the keys' type, as WebGUI matches it (a Decimal
        ''' for Integer keys, an Integer for text keys; Mono compares the value as given and selects nothing). A list of items added one
        ''' by one is matched on each item's value (a ListItem's Value), where Mono ignores the value; none matching selects nothing.</summary>
        Public Shadows Property SelectedValue As Object
            Get
                Return MyBase.SelectedValue
            End Get
            Set(value As Object)
                If DataSource Is Nothing AndAlso value IsNot Nothing Then
                    SelectedIndex = Items.Cast(Of Object)().ToList().FindIndex(Function(i) value.Equals(If(TryCast(i, System.Web.UI.WebControls.ListItem)?.Value, FilterItemOnProperty(i, ValueMember))))
                    Return
                End If
                Dim chave = If(DataManager Is Nothing OrElse value Is Nothing, Nothing, DataManager.GetItemProperties().Find(ValueMember, True))
                Try
                    If chave IsNot Nothing AndAlso TypeOf value Is IConvertible Then value = Convert.ChangeType(value, chave.PropertyType, Globalization.CultureInfo.InvariantCulture)
                Catch ex As SystemException ' not a value of the keys' type: nothing is selected
                End Try
                MyBase.SelectedValue = value
            End Set
        End Property

        ''' <summary>A combo left with nothing chosen (an empty one, or one opened and closed) sends WebGUI no value, so its bindings keep
        ''' their data. Mono's would write "no value" into it and, where the data can't take that (a number: Diversos » Escola's "Tipo"),
        ''' keep the focus in the combo, the program then taking no other click or key.</summary>
        Protected Overrides Sub OnValidating(e As System.ComponentModel.CancelEventArgs)
            Dim kept = If(SelectedIndex < 0, DataBindings.Cast(Of SWF.Binding)().Where(Function(b) b.DataSourceUpdateMode = SWF.DataSourceUpdateMode.OnValidation).ToList(), New List(Of SWF.Binding))
            kept.ForEach(Sub(b) b.DataSourceUpdateMode = SWF.DataSourceUpdateMode.Never)
            Try
                MyBase.OnValidating(e)
            Finally
                kept.ForEach(Sub(b) b.DataSourceUpdateMode = SWF.DataSourceUpdateMode.OnValidation)
            End Try
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class DateTimePicker
        Inherits SWF.DateTimePicker
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth
        Public Property BorderStyle As BorderStyle Implements Control.BorderStyle
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        Private _firstDay As Day = Day.Default
        ''' <summary>The first day of the week in the drop-down calendar (Mono's picker keeps that calendar in a field of its own).</summary>
        Public Property CalendarFirstDayOfWeek As Day
            Get
                Return _firstDay
            End Get
            Set(value As Day)
                _firstDay = value
                Dim field = GetType(SWF.DateTimePicker).GetField("month_calendar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dim calendar = TryCast(field?.GetValue(Me), SWF.MonthCalendar)
                If calendar IsNot Nothing Then calendar.FirstDayOfWeek = CType(value, SWF.Day)
            End Set
        End Property

        ''' <summary>Raised after the value changed, as the browser queues the change.</summary>
        Public Event ValueChangedQueued As EventHandler

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            RaiseEvent ValueChangedQueued(Me, e)
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class MaskedTextBox
        Inherits SWF.MaskedTextBox
        Implements Control

        ''' <summary>The text; an empty value bound to the box (a NULL column) shows as no text, as in WebGUI.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = If(value, "")
            End Set
        End Property
        Public Property AllowDrag As Boolean
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth
        Public Property CustomStyle As String = ""

        Private _borderStyle As BorderStyle
        ''' <summary>The border; WinForms draws the nearest of its own three.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                MyBase.BorderStyle = BorderStyles.ToWinForms(value)
            End Set
        End Property
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>Raised when the user presses Enter in the box.</summary>
        Public Event EnterKeyDown As KeyEventHandler

        Protected Overrides Sub OnKeyDown(e As SWF.KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = SWF.Keys.Enter Then RaiseEvent EnterKeyDown(Me, New KeyEventArgs(e.KeyData))
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    ''' <summary>A grid's rows: under no filter the first row is the first row, as in WinForms (Mono's answers -1).</summary>
    Public Class DataGridViewRowCollection
        Inherits SWF.DataGridViewRowCollection

        Public Sub New(grid As SWF.DataGridView)
            MyBase.New(grid)
        End Sub

        Public Shadows Function GetFirstRow(includeFilter As DataGridViewElementStates) As Integer
            If includeFilter = DataGridViewElementStates.None Then Return If(Count > 0, 0, -1)
            Return MyBase.GetFirstRow(CType(includeFilter, SWF.DataGridViewElementStates))
        End Function

        ''' <summary>A row of these values; values beyond the grid's columns are left out, as in WinForms (Mono's throws).</summary>
        Public Overrides Function Add(ParamArray values As Object()) As Integer
            If values IsNot Nothing AndAlso DataGridView.Columns.Count > 0 AndAlso values.Length > DataGridView.Columns.Count Then values = values.Take(DataGridView.Columns.Count).ToArray()
            Return MyBase.Add(values)
        End Function
    End Class

    Public Class DataGridViewColumnCollection
        Inherits SWF.DataGridViewColumnCollection

        Public Sub New(grid As SWF.DataGridView)
            MyBase.New(grid)
        End Sub

        ''' <summary>A text column of the stand-in's type, as WebGUI's grid adds by name.</summary>
        Public Overrides Function Add(columnName As String, headerText As String) As Integer
            Return Add(New DataGridViewTextBoxColumn With {.Name = columnName, .HeaderText = headerText})
        End Function
    End Class

    Public Class DataGridView
        Inherits SWF.DataGridView
        Implements Control
        Implements Component
        Public Property AllowDrag As Boolean Implements Component.AllowDrag
        Public Property BorderColor As BorderColor
        Public Property BorderWidth As BorderWidth

        Private _borderStyle As BorderStyle
        ''' <summary>The border; WinForms draws the nearest of its own three.</summary>
        Public Shadows Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                MyBase.BorderStyle = BorderStyles.ToWinForms(value)
            End Set
        End Property
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        Public Sub New()
            RowTemplate = New DataGridViewRow()
            AddHandler HorizontalScrollBar.Scroll, AddressOf ScrollColumns
        End Sub

        Private Shared ReadOnly _firstColumn As Reflection.FieldInfo = GetType(SWF.DataGridView).GetField("first_col_index", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        ''' <summary>The horizontal scroll bar shows the columns from the first that starts at or past its place, so that at its end the last
        ''' column is in view (Mono showed from the column its place falls in: where the columns ran past the grid by less than the first
        ''' column's width, the bar moved none, and React FSE03's last columns could not be reached), and no further than the first whose
        ''' rest fits beside the row headers (Mono's range counts these: Pessoal's staff list then showed "D" alone, "Nome" scrolled out).</summary>
        Private Sub ScrollColumns(sender As Object, e As SWF.ScrollEventArgs)
            Dim start = 0
            Dim total = Columns.Cast(Of SWF.DataGridViewColumn)().Where(Function(c) c.Visible).Sum(Function(c) c.Width)
            Dim room = ClientSize.Width - If(RowHeadersVisible, RowHeadersWidth, 0) - If(VerticalScrollBar.Visible, VerticalScrollBar.Width, 0)
            For Each column In Columns.Cast(Of SWF.DataGridViewColumn)().Where(Function(c) c.Visible)
                If start >= e.NewValue OrElse total - start <= room Then
                    If CInt(_firstColumn.GetValue(Me)) <> column.Index Then _firstColumn.SetValue(Me, column.Index) : Invalidate()
                    Return
                End If
                start += column.Width
            Next
        End Sub

        Protected Overrides Function CreateRowsInstance() As SWF.DataGridViewRowCollection
            Return New DataGridViewRowCollection(Me)
        End Function

        Protected Overrides Function CreateColumnsInstance() As SWF.DataGridViewColumnCollection
            Return New DataGridViewColumnCollection(Me)
        End Function

        ''' <summary>The current row as the stand-in's row type.</summary>
        Public Shadows ReadOnly Property CurrentRow As DataGridViewRow
            Get
                Return TryCast(MyBase.CurrentRow, DataGridViewRow)
            End Get
        End Property

        ''' <summary>The rows, with WinForms' answer to GetFirstRow.</summary>
        Public Shadows ReadOnly Property Rows As DataGridViewRowCollection
            Get
                Return DirectCast(MyBase.Rows, DataGridViewRowCollection)
            End Get
        End Property

        ''' <summary>Whether the grid pages its rows itself.</summary>
        Public Property UseInternalPaging As Boolean
        ''' <summary>Rows on one page.</summary>
        Public Property ItemsPerPage As Integer = 20
        ''' <summary>Hides the page navigation bar.</summary>
        Public Property DisableNavigation As Boolean

        Private _currentPage As Integer = 1
        ''' <summary>The page shown (from 1); setting it scrolls its first row to the top.</summary>
        Public Property CurrentPage As Integer
            Get
                Return _currentPage
            End Get
            Set(value As Integer)
                _currentPage = Math.Max(1, value)
                Dim first = (_currentPage - 1) * Math.Max(1, ItemsPerPage)
                If first < RowCount AndAlso Rows(first).Visible Then FirstDisplayedScrollingRowIndex = first
            End Set
        End Property

        Public Shadows Event CellClick As DataGridViewCellEventHandler
        Public Shadows Event CellDoubleClick As DataGridViewCellEventHandler
        Public Shadows Event CellContentClick As DataGridViewCellEventHandler
        Public Shadows Event CellValidated As DataGridViewCellEventHandler
        Public Shadows Event CellEndEdit As DataGridViewCellEventHandler
        Public Shadows Event CellValueChanged As DataGridViewCellEventHandler
        Public Shadows Event CellBeginEdit As DataGridViewCellCancelEventHandler

        Protected Overrides Sub OnCellClick(e As SWF.DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            RaiseEvent CellClick(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
        End Sub

        Protected Overrides Sub OnCellDoubleClick(e As SWF.DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            RaiseEvent CellDoubleClick(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
        End Sub

        Protected Overrides Sub OnCellContentClick(e As SWF.DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            ' A click in a check box cell is the cell's value at once, with its CellValueChanged, as in WebGUI: Mono's check box
            ' cell toggles its edited value here without marking the cell dirty, and commits only when the cell is left.
            If TypeOf MyBase.CurrentCell Is SWF.DataGridViewCheckBoxCell AndAlso MyBase.CurrentCell.IsInEditMode Then CommitEdit(SWF.DataGridViewDataErrorContexts.Commit)
            RaiseEvent CellContentClick(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
        End Sub

        ''' <summary>The value a handler gave the cell it validated, kept from the typed value Mono writes over it next.</summary>
        Private _kept As KeyValuePair(Of SWF.DataGridViewCell, Object)

        ''' <summary>Comes with the edited value already in the cell, as in WebGUI (Mono raises it before it writes the value), and a value a
        ''' handler gives that cell is the cell's value (Mono wrote the typed text back over it: FSE03's dates stayed as typed).</summary>
        Protected Overrides Sub OnCellValidated(e As SWF.DataGridViewCellEventArgs)
            Dim cell = MyBase.CurrentCell, typed As Object = Nothing, former As Object = Nothing
            If cell IsNot Nothing AndAlso cell.IsInEditMode Then former = cell.Value : typed = cell.ParseFormattedValue(cell.EditedFormattedValue, cell.InheritedStyle, Nothing, Nothing) : cell.Value = typed
            MyBase.OnCellValidated(e)
            Try
                RaiseEvent CellValidated(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            Catch ex As Exception
                ' The cell keeps the value it had, the one the totals count (the edit ends on the error: OnDataError).
                If cell IsNot Nothing AndAlso cell.IsInEditMode Then cell.Value = former
                _handlerError = ex : Throw
            End Try
            If cell IsNot Nothing AndAlso cell.IsInEditMode AndAlso Not Equals(cell.Value, typed) Then _kept = New KeyValuePair(Of SWF.DataGridViewCell, Object)(cell, cell.Value)
        End Sub

        Protected Overrides Sub OnCellEndEdit(e As SWF.DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            RaiseEvent CellEndEdit(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
        End Sub

        Protected Overrides Sub OnCellValueChanged(e As SWF.DataGridViewCellEventArgs)
            Dim kept = _kept
            _kept = Nothing
            If kept.Key IsNot Nothing AndAlso kept.Key.ColumnIndex = e.ColumnIndex AndAlso kept.Key.RowIndex = e.RowIndex Then kept.Key.Value = kept.Value : Return
            MyBase.OnCellValueChanged(e)
            Try
                RaiseEvent CellValueChanged(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            Catch ex As Exception
                _handlerError = ex : Throw
            End Try
        End Sub

        ''' <summary>The error the program's handler raised last. Raised inside Mono's commit of an edit (CellValidated, CellValueChanged), it
        ''' reaches the program's error message as any handler's error does, and the edit ends, as WebGUI's had ended when the handler ran
        ''' (Mono made it a DataError that nothing handled: the edit box stayed open without a word, the typed text stayed in the cell with
        ''' the totals not counting it). Thrown on, it would end the program: Mono's message loop does not guard its handling of Enter.</summary>
        Private _handlerError As Exception

        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As SWF.DataGridViewDataErrorEventArgs)
            If e.Exception Is _handlerError Then CancelEdit() : SWF.Application.OnThreadException(e.Exception) Else MyBase.OnDataError(displayErrorDialogIfNoHandler, e)
        End Sub

        ''' <summary>Escape leaves an edit with the keys on the grid, as Enter and Tab do (Mono dropped the edit box that held them, and the
        ''' keys typed after a single click on a cell were lost until a double-click).</summary>
        Protected Overrides Function ProcessDataGridViewKey(e As SWF.KeyEventArgs) As Boolean
            Dim editing = IsCurrentCellInEditMode
            ProcessDataGridViewKey = MyBase.ProcessDataGridViewKey(e)
            If editing AndAlso e.KeyCode = SWF.Keys.Escape AndAlso Not IsCurrentCellInEditMode Then Focus()
        End Function

        Protected Overrides Sub OnCellBeginEdit(e As SWF.DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            Dim args As New DataGridViewCellCancelEventArgs(e.ColumnIndex, e.RowIndex) With {.Cancel = e.Cancel}
            RaiseEvent CellBeginEdit(Me, args)
            e.Cancel = args.Cancel
        End Sub

        ''' <summary>How cells are selected; selecting whole columns turns the columns' automatic sorting into sorting by code.</summary>
        Public Shadows Property SelectionMode As SWF.DataGridViewSelectionMode
            Get
                Return MyBase.SelectionMode
            End Get
            Set(value As SWF.DataGridViewSelectionMode)
                If value = SWF.DataGridViewSelectionMode.FullColumnSelect OrElse value = SWF.DataGridViewSelectionMode.ColumnHeaderSelect Then
                    For Each column As SWF.DataGridViewColumn In Columns
                        If column.SortMode = SWF.DataGridViewColumnSortMode.Automatic Then column.SortMode = SWF.DataGridViewColumnSortMode.Programmatic
                    Next
                End If
                MyBase.SelectionMode = value
            End Set
        End Property

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public Shadows Property Visible As Boolean Implements Control.Visible
            Get
                Return Visibility.Own(Me)
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        ''' <summary>A grid holds no controls of the screen: the WinForms scroll bars inside it are not WebGUI controls.</summary>
        Private ReadOnly _semControlos As New Control.ControlCollection(New SWF.Control())
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return _semControlos
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return False
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class Form
        Inherits SWF.Form
        Implements Control
        Public Property AllowDrag As Boolean
        Public Property CustomTemplate As String = "" Implements Control.CustomTemplate

        ''' <summary>The request the screen runs in.</summary>
        Public ReadOnly Property Context As Common.Interfaces.IContext
            Get
                Return WebContext.Current
            End Get
        End Property

        ''' <summary>The user's session.</summary>
        Public ReadOnly Property Session As Common.Interfaces.ISessionHandle
            Get
                Return WebContext.Current
            End Get
        End Property

        ''' <summary>How the form is framed: a window, or masked over the page.</summary>
        Public Property FormStyle As FormStyle

        Public Shadows Event FormClosing As FormClosingEventHandler
        Public Shadows Event FormClosed As FormClosedEventHandler

        Private _dialogOwner As SWF.Form
        Private _justShown, _closed, _hideOnClose As Boolean

        ''' <summary>The designed size is the client area, as in WebGUI.</summary>
        Public Shadows Property Size As Drawing.Size
            Get
                Return ClientSize
            End Get
            Set(value As Drawing.Size)
                ClientSize = value
            End Set
        End Property

        ''' <summary>
        ''' In the running program the form closes once the event that asks for it is handled, as WebGUI closes it when
        ''' the request ends: the control that raised the event (a radio button in its mouse-down) goes on with a live form.
        ''' For the program the form is closed at once: its owner takes input again (unless a message over the form stays),
        ''' and the closing runs in the event's session once the program's loop is idle (not in a DoEvents of the event).
        ''' </summary>
        Public Shadows Sub Close()
            If Not EmLaco() OrElse Not IsHandleCreated Then CloseNow() : Return
            If Enabled AndAlso _dialogOwner IsNot Nothing Then _dialogOwner.Enabled = True
            Dim sessao = System.Web.HttpContext.Current
            Dim fecha As EventHandler = Nothing
            fecha = Sub()
                        RemoveHandler SWF.Application.Idle, fecha
                        If IsDisposed Then Return
                        System.Web.HttpContext.Current = sessao
                        CloseNow()
                    End Sub
            AddHandler SWF.Application.Idle, fecha
        End Sub

        ''' <summary>Whether the program's message loop runs: Mono's Application.MessageLoop turns False when any modal loop
        ''' (a file dialog) ends, but the thread keeps the program's application context until Application.Run ends.</summary>
        Private Shared Function EmLaco() As Boolean
            Dim t = GetType(SWF.Application).GetNestedType("MWFThread", Reflection.BindingFlags.NonPublic)
            Dim atual = t.GetProperty("Current", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(Nothing)
            Return t.GetProperty("Context", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(atual) IsNot Nothing
        End Function

        ''' <summary>Closes the form (a dialog the code has not disposed is hidden and can be shown again, as in WebGUI; any
        ''' other is disposed); a form it shows (a message) stays until read, over this form's owner.</summary>
        Private Sub CloseNow()
            If IsDisposed Then Return
            Dim shown = SWF.Application.OpenForms.OfType(Of Form)().Where(Function(f) f._dialogOwner Is Me).ToList()
            For Each f In shown
                f.Owner = _dialogOwner : f._dialogOwner = _dialogOwner
            Next
            If shown.Any() AndAlso _dialogOwner IsNot Nothing Then _dialogOwner.Enabled = False
            If shown.Any() Then _dialogOwner = Nothing : Enabled = True
            ' A form the code disabled (a read-only dialog) closes too, as WebGUI's frame closes it (Mono ignores its close).
            Dim ativo = Enabled
            Enabled = True
            MyBase.Close()
            If Not IsDisposed Then Enabled = ativo
            If _closed AndAlso Not IsDisposed Then DestroyHandle()
            shown.ForEach(Sub(f) f.RecreateHandle())
            ' The keyboard goes to the form shown (the owner that Mono activates takes no input).
            If shown.Any() Then shown.Last().Activate() : shown.Last().ActiveControl?.Focus()
        End Sub

        ''' <summary>
        ''' Shows the form as Visual WebGUI shows a dialog: the call returns at once, the form stays over its owner (the
        ''' active form, else the last one opened that takes input), which takes no input until the form closes; the
        ''' outcome arrives through the form's events.
        ''' </summary>
        Public Shadows Function ShowDialog() As SWF.DialogResult
            Dim owner = SWF.Form.ActiveForm
            If owner Is Nothing OrElse owner Is Me Then owner = SWF.Application.OpenForms.Cast(Of SWF.Form)().LastOrDefault(Function(f) f IsNot Me AndAlso f.Visible AndAlso f.Enabled)
            Return ShowDialog(owner)
        End Function

        Public Shadows Function ShowDialog(owner As SWF.IWin32Window) As SWF.DialogResult
            If Visible AndAlso _dialogOwner IsNot Nothing Then Return SWF.DialogResult.None ' shown already: it keeps its owner
            _closed = False : _hideOnClose = True
            _dialogOwner = TryCast(owner, SWF.Form)
            If _dialogOwner Is Me OrElse (_dialogOwner IsNot Nothing AndAlso Not _dialogOwner.Visible) Then _dialogOwner = Nothing
            If _dialogOwner Is Nothing Then
                Show()
            Else
                If StartPosition = SWF.FormStartPosition.CenterParent Then
                    StartPosition = SWF.FormStartPosition.Manual
                    Dim ecra = SWF.Screen.FromControl(_dialogOwner).WorkingArea ' centred on the owner, within the screen
                    Location = New Drawing.Point(Math.Max(ecra.Left, Math.Min(_dialogOwner.Left + (_dialogOwner.Width - Width) \ 2, ecra.Right - Width)),
                                                 Math.Max(ecra.Top, Math.Min(_dialogOwner.Top + (_dialogOwner.Height - Height) \ 2, ecra.Bottom - Height)))
                End If
                Show(_dialogOwner)
                _dialogOwner.Enabled = False
            End If
            _justShown = EmLaco()
            If _justShown Then BeginInvoke(New SWF.MethodInvoker(Sub() _justShown = False))
            Return SWF.DialogResult.None
        End Function

        Private Shared ReadOnly _lugares As New Dictionary(Of Type, Drawing.Point)

        ''' <summary>A form that Mono places (WindowsDefaultLocation: 22 px further on for each new window) opens, each time, where the
        ''' first of its kind opened, within the screen, as WebGUI opens a dialog (the Dashboard after Minimizar, a service period).</summary>
        Protected Overrides Sub CreateHandle()
            Dim lugar As Drawing.Point, ecra = SWF.Screen.PrimaryScreen.WorkingArea
            If StartPosition = SWF.FormStartPosition.WindowsDefaultLocation AndAlso _lugares.TryGetValue(Me.GetType(), lugar) Then
                StartPosition = SWF.FormStartPosition.Manual
                Location = New Drawing.Point(Math.Max(ecra.Left, Math.Min(lugar.X, ecra.Right - Width)), Math.Max(ecra.Top, Math.Min(lugar.Y, ecra.Bottom - Height)))
            End If
            MyBase.CreateHandle()
            If StartPosition = SWF.FormStartPosition.WindowsDefaultLocation Then _lugares(Me.GetType()) = Location
        End Sub

        ''' <summary>Escape closes a dialog as the close button of WebGUI's dialog frame does (there is no frame without a window manager).</summary>
        Protected Overrides Function ProcessDialogKey(keyData As SWF.Keys) As Boolean
            If keyData = SWF.Keys.Escape AndAlso _dialogOwner IsNot Nothing AndAlso ControlBox Then Close() : Return True
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Shared Sub New()
            SWF.Application.AddMessageFilter(New EscapeFechaSoLeitura())
        End Sub

        ''' <summary>A dialog the code disabled (read-only) takes no keyboard, which stays on the disabled window below it: there Escape
        ''' closes the dialog that no other covers, as the close button of WebGUI's dialog frame still does.</summary>
        Private Class EscapeFechaSoLeitura
            Implements SWF.IMessageFilter

            Public Function PreFilterMessage(ByRef m As SWF.Message) As Boolean Implements SWF.IMessageFilter.PreFilterMessage
                If m.Msg <> &H100 OrElse m.WParam.ToInt32() <> SWF.Keys.Escape OrElse If(SWF.Control.FromHandle(m.HWnd)?.TopLevelControl?.Enabled, True) Then Return False
                Dim abertos = SWF.Application.OpenForms.OfType(Of Form)().ToList()
                Dim dialogo = abertos.FirstOrDefault(Function(f) f.Visible AndAlso Not f.Enabled AndAlso f._dialogOwner IsNot Nothing AndAlso f.ControlBox AndAlso Not abertos.Any(Function(o) o._dialogOwner Is f))
                dialogo?.Close()
                Return dialogo IsNot Nothing
            End Function
        End Class

        Protected Overrides Sub OnFormClosing(e As SWF.FormClosingEventArgs)
            MyBase.OnFormClosing(e)
            Dim args As New FormClosingEventArgs(e.CloseReason, e.Cancel)
            RaiseEvent FormClosing(Me, args)
            e.Cancel = args.Cancel
        End Sub

        Protected Overrides Sub OnFormClosed(e As SWF.FormClosedEventArgs)
            _closed = True
            ReleaseOwner()
            MyBase.OnFormClosed(e)
            RaiseEvent FormClosed(Me, New FormClosedEventArgs(e.CloseReason))
        End Sub

        ''' <summary>
        ''' A dialog disposed without being closed frees its owner too. In the running program a shown form that the code
        ''' disposes right after showing it (Using ... ShowDialog) stays until closed; one that disposes itself closes.
        ''' A dialog the code closes without disposing it is hidden (Mono disposes a closed form that was not modal).
        ''' </summary>
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso Visible AndAlso Not _closed AndAlso EmLaco() Then
                _hideOnClose = False
                If Not _justShown Then Close()
                Return
            End If
            If disposing AndAlso _closed AndAlso _hideOnClose Then _hideOnClose = False : Hide() : Return ' closed, not disposed
            If disposing Then ReleaseOwner()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub ReleaseOwner()
            If _dialogOwner Is Nothing Then Return
            _dialogOwner.Enabled = True
            _dialogOwner.Activate()
            ' Without a window manager the activation leaves the keyboard with the closed form; it goes back to the owner's control.
            _dialogOwner.ActiveControl?.Focus()
            _dialogOwner = Nothing
        End Sub

        Private _borderStyle As BorderStyle
        Private _borderColor As BorderColor
        Private _borderWidth As BorderWidth

        ''' <summary>The border, drawn in BorderColor and BorderWidth when they are given, else as the nearest WinForms border.</summary>
        Public Property BorderStyle As BorderStyle Implements Control.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderColor As BorderColor
            Get
                Return _borderColor
            End Get
            Set(value As BorderColor)
                _borderColor = value
                ApplyBorder()
            End Set
        End Property

        Public Property BorderWidth As BorderWidth
            Get
                Return _borderWidth
            End Get
            Set(value As BorderWidth)
                _borderWidth = value
                ApplyBorder()
            End Set
        End Property

        Private Sub ApplyBorder()
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As SWF.PaintEventArgs)
            MyBase.OnPaint(e)
            BorderStyles.Paint(Me, e.Graphics, _borderStyle, _borderColor, _borderWidth)
        End Sub

        Protected Overrides Function CreateControlsInstance() As SWF.Control.ControlCollection
            Return New Global.Gizmox.WebGUI.Forms.Control.ControlCollection(Me)
        End Function

        ''' <summary>Gives the control again the look its CustomTemplate names.</summary>
        Public Sub ForceApply() Implements Control.ForceApply
            InovarMais.Core.Web.Style.Estilos.Aplica(Me)
        End Sub

        ''' <summary>Drops the actions the browser side had registered for the control (there are none on the desktop).</summary>
        Public Sub UnregisterClientAction() Implements Control.UnregisterClientAction
        End Sub

        Private Property Control_Enabled As Boolean Implements Control.Enabled
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Private Property Control_Visible As Boolean Implements Control.Visible
            Get
                Return Visible
            End Get
            Set(value As Boolean)
                Visible = value
            End Set
        End Property
        Private Property Control_Text As String Implements Control.Text
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Private Property Control_Name As String Implements Control.Name
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property
        Private Property Control_BackColor As System.Drawing.Color Implements Control.BackColor
            Get
                Return BackColor
            End Get
            Set(value As System.Drawing.Color)
                BackColor = value
            End Set
        End Property
        Private Property Control_ForeColor As System.Drawing.Color Implements Control.ForeColor
            Get
                Return ForeColor
            End Get
            Set(value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property
        Private Property Control_BackgroundImage As System.Drawing.Image Implements Control.BackgroundImage
            Get
                Return BackgroundImage
            End Get
            Set(value As System.Drawing.Image)
                BackgroundImage = value
            End Set
        End Property
        Private Property Control_BackgroundImageLayout As SWF.ImageLayout Implements Control.BackgroundImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As SWF.ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Private Property Control_Size As System.Drawing.Size Implements Control.Size
            Get
                Return Size
            End Get
            Set(value As System.Drawing.Size)
                Size = value
            End Set
        End Property
        Private Property Control_Width As Integer Implements Control.Width
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
            End Set
        End Property
        Private Property Control_Height As Integer Implements Control.Height
            Get
                Return Height
            End Get
            Set(value As Integer)
                Height = value
            End Set
        End Property
        Private ReadOnly Property Control_Controls As SWF.Control.ControlCollection Implements Control.Controls
            Get
                Return Controls
            End Get
        End Property
        Private ReadOnly Property Control_HasChildren As Boolean Implements Control.HasChildren
            Get
                Return HasChildren
            End Get
        End Property
        Private Property Control_Parent As SWF.Control Implements Control.Parent
            Get
                Return Parent
            End Get
            Set(value As SWF.Control)
                Parent = value
            End Set
        End Property
        Private Property Control_Tag As Object Implements Control.Tag
            Get
                Return Tag
            End Get
            Set(value As Object)
                Tag = value
            End Set
        End Property
        Private Property Control_Dock As SWF.DockStyle Implements Control.Dock
            Get
                Return Dock
            End Get
            Set(value As SWF.DockStyle)
                Dock = value
            End Set
        End Property
        Private Property Control_Location As System.Drawing.Point Implements Control.Location
            Get
                Return Location
            End Get
            Set(value As System.Drawing.Point)
                Location = value
            End Set
        End Property
        Private Property Control_Font As System.Drawing.Font Implements Control.Font
            Get
                Return Font
            End Get
            Set(value As System.Drawing.Font)
                Font = value
            End Set
        End Property
        Private Sub Control_Dispose() Implements Control.Dispose
            Dispose()
        End Sub
        Private Sub Control_Update() Implements Control.Update
            Update()
        End Sub
        Private Sub Control_SendToBack() Implements Control.SendToBack
            SendToBack()
        End Sub
        Private Sub Control_BringToFront() Implements Control.BringToFront
            BringToFront()
        End Sub
        Private Function Control_Focus() As Boolean Implements Control.Focus
            Return Focus()
        End Function
    End Class

    Public Class DataGridViewCellStyle
        Inherits SWF.DataGridViewCellStyle
    End Class

    Public Class DataGridViewColumnHeaderCell
        Inherits SWF.DataGridViewColumnHeaderCell
    End Class

    Public Class DataGridViewRow
        Inherits SWF.DataGridViewRow

        ''' <summary>Draws the row again.</summary>
        Public Sub Update()
            If DataGridView IsNot Nothing AndAlso Index >= 0 Then DataGridView.InvalidateRow(Index)
        End Sub

        ''' <summary>A copy with its own style (Mono's copy shares the template's, so colouring one row coloured them all).</summary>
        Public Overrides Function Clone() As Object
            Dim row = CType(MyBase.Clone(), DataGridViewRow)
            row.DefaultCellStyle = New SWF.DataGridViewCellStyle(DefaultCellStyle)
            Return row
        End Function
    End Class

    Public Class ContextMenu
        Inherits SWF.ContextMenu
    End Class

    Public Class DataGridViewComboBoxCell
        Inherits SWF.DataGridViewComboBoxCell
        Implements DataGridViewCell

        ''' <summary>Shows the text of the choice whose value the cell holds, as WebGUI does (Mono showed the value itself).</summary>
        Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As SWF.DataGridViewCellStyle, valueTypeConverter As System.ComponentModel.TypeConverter, formattedValueTypeConverter As System.ComponentModel.TypeConverter, context As SWF.DataGridViewDataErrorContexts) As Object
            Dim choice = Choices().FirstOrDefault(Function(c) Convert.ToString(Member(c, ValueMember)) = Convert.ToString(value))
            Return MyBase.GetFormattedValue(If(choice Is Nothing, value, Member(choice, DisplayMember)), rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End Function

        ''' <summary>The list opens on the cell's choice, bound on its own (Mono's opened on the column's last pick; the first in a dialog, binding the dialog,
        ''' ended its edit at once, the cell taking "System.Data.DataRowView").</summary>
        Public Overrides Sub InitializeEditingControl(rowIndex As Integer, initialFormattedValue As Object, cellStyle As SWF.DataGridViewCellStyle)
            Dim combo = CType(DataGridView.EditingControl, SWF.ComboBox)
            combo.BindingContext = New SWF.BindingContext()
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, cellStyle)
            combo.SelectedIndex = -1
            combo.SelectedIndex = combo.Items.Cast(Of Object)().ToList().FindIndex(Function(c) Convert.ToString(Member(c, ValueMember)) = Convert.ToString(GetValue(rowIndex)))
        End Sub

        ''' <summary>The choice picked, else the chosen text, gives the cell the value of its choice (Mono kept the text: FSE03 saved "6421 » Remunerações…" for 6421;
        ''' of two teachers of one name the Ligação dialog saved the first).</summary>
        Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As SWF.DataGridViewCellStyle, formattedValueTypeConverter As System.ComponentModel.TypeConverter, valueTypeConverter As System.ComponentModel.TypeConverter) As Object
            Dim combo = If(DataGridView IsNot Nothing AndAlso DataGridView.CurrentCell Is Me, TryCast(DataGridView.EditingControl, SWF.ComboBox), Nothing)
            Dim choice = If(combo?.SelectedItem, Choices().FirstOrDefault(Function(c) Convert.ToString(Member(c, DisplayMember)) = Convert.ToString(formattedValue)))
            Return If(choice Is Nothing, MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter), Member(choice, ValueMember))
        End Function

        ''' <summary>The rows of the data source, else the items.</summary>
        Private Function Choices() As IEnumerable(Of Object)
            Dim source = If(TypeOf DataSource Is System.ComponentModel.IListSource, CType(DataSource, System.ComponentModel.IListSource).GetList(), TryCast(DataSource, IList))
            Return If(source, CType(Items, IList)).Cast(Of Object)()
        End Function

        ''' <summary>A choice's member that DisplayMember or ValueMember names, or the choice itself where none is named.</summary>
        Private Shared Function Member(choice As Object, name As String) As Object
            Dim p = If(String.IsNullOrEmpty(name), Nothing, System.ComponentModel.TypeDescriptor.GetProperties(choice).Find(name, True))
            Return If(p Is Nothing, choice, p.GetValue(choice))
        End Function

        Private Property Cell_Value As Object Implements Global.Gizmox.WebGUI.Forms.DataGridViewCell.Value
            Get
                Return Value
            End Get
            Set(value As Object)
                Me.Value = value
            End Set
        End Property

        Private Property Cell_Style As SWF.DataGridViewCellStyle Implements Global.Gizmox.WebGUI.Forms.DataGridViewCell.Style
            Get
                Return Style
            End Get
            Set(value As SWF.DataGridViewCellStyle)
                Style = value
            End Set
        End Property
    End Class

    Public Class MenuItem
        Inherits SWF.MenuItem
    End Class

    Public Class TreeNode
        Inherits SWF.TreeNode

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            MyBase.New(text)
        End Sub
    End Class

    Public Class ToolTip
        Inherits SWF.ToolTip

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ErrorProvider
        Inherits SWF.ErrorProvider

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class RowStyle
        Inherits SWF.RowStyle

        Public Sub New()
        End Sub

        Public Sub New(sizeType As SizeType, size As Single)
            MyBase.New(CType(sizeType, SWF.SizeType), size)
        End Sub
    End Class

    Public Class ColumnStyle
        Inherits SWF.ColumnStyle

        Public Sub New()
        End Sub

        Public Sub New(sizeType As SizeType, size As Single)
            MyBase.New(CType(sizeType, SWF.SizeType), size)
        End Sub
    End Class

    Public Class DataGridViewColumn
        Inherits SWF.DataGridViewColumn

        Public Sub New()
        End Sub

        Public Sub New(cellTemplate As SWF.DataGridViewCell)
            MyBase.New(cellTemplate)
        End Sub

        ''' <summary>The column's text: the caption of its buttons in a button column.</summary>
        Public Property Text As String = ""

        ''' <summary>Runs a setting on the template cell and on the column's cells already in the grid.</summary>
        Protected Sub SetOnCells(Of T As SWF.DataGridViewCell)(setting As Action(Of T))
            If TypeOf CellTemplate Is T Then setting(CType(CellTemplate, T))
            If DataGridView Is Nothing Then Return
            For Each row As SWF.DataGridViewRow In DataGridView.Rows
                If TypeOf row.Cells(Index) Is T Then setting(CType(row.Cells(Index), T))
            Next
        End Sub
    End Class

    Public Class DataGridViewTextBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New TextBoxCell())
            SortMode = SWF.DataGridViewColumnSortMode.Automatic
        End Sub

        Public Property MaxInputLength As Integer
            Get
                Return CType(CellTemplate, SWF.DataGridViewTextBoxCell).MaxInputLength
            End Get
            Set(value As Integer)
                SetOnCells(Of SWF.DataGridViewTextBoxCell)(Sub(c) c.MaxInputLength = value)
            End Set
        End Property

        Private Class TextBoxCell
            Inherits SWF.DataGridViewTextBoxCell
            Implements DataGridViewCell

            ''' <summary>The text typed is the value of a cell of no set type, as in WebGUI (Mono read it as the type of the value the cell
            ''' held: "2.5" in a number cell was refused, the edit box stayed open and the screen's CellValidated never ran).</summary>
            Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As SWF.DataGridViewCellStyle, formattedValueTypeConverter As System.ComponentModel.TypeConverter, valueTypeConverter As System.ComponentModel.TypeConverter) As Object
                Return If(ValueType Is GetType(Object) AndAlso TypeOf formattedValue Is String, formattedValue, MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter))
            End Function

            Private Property Cell_Value As Object Implements Global.Gizmox.WebGUI.Forms.DataGridViewCell.Value
                Get
                    Return Value
                End Get
                Set(value As Object)
                    Me.Value = value
                End Set
            End Property

            Private Property Cell_Style As SWF.DataGridViewCellStyle Implements Global.Gizmox.WebGUI.Forms.DataGridViewCell.Style
                Get
                    Return Style
                End Get
                Set(value As SWF.DataGridViewCellStyle)
                    Style = value
                End Set
            End Property
        End Class
    End Class

    Public Class DataGridViewCheckBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New CheckBoxCell())
            DefaultCellStyle.Alignment = SWF.DataGridViewContentAlignment.MiddleCenter
        End Sub

        Private Class CheckBoxCell
            Inherits SWF.DataGridViewCheckBoxCell
            Implements DataGridViewCell

            Private Property Cell_Value As Object Implements Global.Gizmox.WebGUI.Forms.DataGridViewCell.Value
                Get
                    Return Value
                End Get
                Set(value As Object)
                    Me.Value = value
                End Set
            End Property

            Private Property Cell_Style As SWF.DataGridViewCellStyle Implements Global.Gizmox.WebGUI.Forms.DataGridViewCell.Style
                Get
                    Return Style
                End Get
                Set(value As SWF.DataGridViewCellStyle)
                    Style = value
                End Set
            End Property
        End Class
    End Class

    Public Class DataGridViewComboBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New DataGridViewComboBoxCell())
        End Sub

        Private ReadOnly Property Template As DataGridViewComboBoxCell
            Get
                Return CType(CellTemplate, DataGridViewComboBoxCell)
            End Get
        End Property

        Public Property AutoComplete As Boolean
            Get
                Return Template.AutoComplete
            End Get
            Set(value As Boolean)
                SetOnCells(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.AutoComplete = value)
            End Set
        End Property

        Public Property DisplayStyle As SWF.DataGridViewComboBoxDisplayStyle
            Get
                Return Template.DisplayStyle
            End Get
            Set(value As SWF.DataGridViewComboBoxDisplayStyle)
                SetOnCells(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.DisplayStyle = value)
            End Set
        End Property

        Public Property DisplayStyleForCurrentCellOnly As Boolean
            Get
                Return Template.DisplayStyleForCurrentCellOnly
            End Get
            Set(value As Boolean)
                SetOnCells(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.DisplayStyleForCurrentCellOnly = value)
            End Set
        End Property

        Public Property DropDownWidth As Integer
            Get
                Return Template.DropDownWidth
            End Get
            Set(value As Integer)
                SetOnCells(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.DropDownWidth = value)
            End Set
        End Property

        Public Property MaxDropDownItems As Integer
            Get
                Return Template.MaxDropDownItems
            End Get
            Set(value As Integer)
                SetOnCells(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.MaxDropDownItems = value)
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return Template.DataSource
            End Get
            Set(value As Object)
                SetOnCells(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.DataSource = value)
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return Template.DisplayMember
            End Get
            Set(value As String)
                SetOnCells(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.DisplayMember = value)
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return Template.ValueMember
            End Get
            Set(value As String)
                SetOnCells(Of SWF.DataGridViewComboBoxCell)(Sub(c) c.ValueMember = value)
            End Set
        End Property

        ''' <summary>The choices of the template cell; new rows' cells copy them.</summary>
        Public ReadOnly Property Items As SWF.DataGridViewComboBoxCell.ObjectCollection
            Get
                Return Template.Items
            End Get
        End Property
    End Class

    Public Class DataGridViewImageColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New ImageCell())
            DefaultCellStyle.Alignment = SWF.DataGridViewContentAlignment.MiddleCenter
        End Sub

        ''' <summary>The picture of the cells that hold none.</summary>
        Public Property Image As System.Drawing.Image

        ''' <summary>An image cell that also shows resource handles, and the column's picture when empty.</summary>
        Private Class ImageCell
            Inherits SWF.DataGridViewImageCell
            Implements DataGridViewCell

            Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As SWF.DataGridViewCellStyle, valueTypeConverter As System.ComponentModel.TypeConverter, formattedValueTypeConverter As System.ComponentModel.TypeConverter, context As SWF.DataGridViewDataErrorContexts) As Object
                If TypeOf value Is Common.Resources.ResourceHandle Then Return CType(value, Common.Resources.ResourceHandle).ToImage()
                Dim column = TryCast(OwningColumn, DataGridViewImageColumn)
                If (value Is Nothing OrElse TypeOf value Is DBNull) AndAlso column?.Image IsNot Nothing Then Return column.Image
                Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
            End Function

            Private Property Cell_Value As Object Implements Global.Gizmox.WebGUI.Forms.DataGridViewCell.Value
                Get
                    Return Value
                End Get
                Set(value As Object)
                    Me.Value = value
                End Set
            End Property

            Private Property Cell_Style As SWF.DataGridViewCellStyle Implements Global.Gizmox.WebGUI.Forms.DataGridViewCell.Style
                Get
                    Return Style
                End Get
                Set(value As SWF.DataGridViewCellStyle)
                    Style = value
                End Set
            End Property
        End Class
    End Class

    Public Class DataGridViewButtonColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New ButtonCell())
        End Sub

        ''' <summary>A button cell whose caption is the column's Text when the cell holds no value.</summary>
        Private Class ButtonCell
            Inherits SWF.DataGridViewButtonCell
            Implements DataGridViewCell

            Protected Overrides Function GetValue(rowIndex As Integer) As Object
                Dim value = MyBase.GetValue(rowIndex)
                Dim column = TryCast(OwningColumn, DataGridViewColumn)
                If (value Is Nothing OrElse TypeOf value Is DBNull) AndAlso column IsNot Nothing Then Return column.Text
                Return value
            End Function

            Private Property Cell_Value As Object Implements Global.Gizmox.WebGUI.Forms.DataGridViewCell.Value
                Get
                    Return Value
                End Get
                Set(value As Object)
                    Me.Value = value
                End Set
            End Property

            Private Property Cell_Style As SWF.DataGridViewCellStyle Implements Global.Gizmox.WebGUI.Forms.DataGridViewCell.Style
                Get
                    Return Style
                End Get
                Set(value As SWF.DataGridViewCellStyle)
                    Style = value
                End Set
            End Property
        End Class
    End Class

    ''' <summary>What every component of a screen has: it can be disposed.</summary>
    Public Interface ComponentBase
        Inherits IDisposable
    End Interface

    ''' <summary>What every control of a screen has; each control of the stand-in implements it.</summary>
    ''' <summary>A component the client redraws on Update(); every control is one.</summary>
    Public Interface RegisteredComponent
        Sub Update()
    End Interface

    ''' <summary>
    ''' Control is an interface in this stub, and each control class of this namespace implements it
    ''' beside its System.Windows.Forms base, unlike Visual WebGUI, where Control is the class every
    ''' control derives from. A plain System.Windows.Forms control never passes TypeOf ... Is
    ''' Control here.
    ''' </summary>
    Public Interface Control
        Inherits ComponentBase, RegisteredComponent
        Property Enabled As Boolean
        Property Visible As Boolean
        Property Text As String
        Property Name As String
        Property BackColor As System.Drawing.Color
        Property ForeColor As System.Drawing.Color
        Property BackgroundImage As System.Drawing.Image
        Property BackgroundImageLayout As SWF.ImageLayout
        Property Size As System.Drawing.Size
        Property Width As Integer
        Property Height As Integer
        ReadOnly Property Controls As SWF.Control.ControlCollection
        ReadOnly Property HasChildren As Boolean
        Property Parent As SWF.Control
        Property Tag As Object
        Property Dock As SWF.DockStyle
        Property Location As System.Drawing.Point
        Property Font As System.Drawing.Font
        Sub Dispose()
        Sub SendToBack()
        Sub BringToFront()
        Function Focus() As Boolean
        Property BorderStyle As BorderStyle
        Property CustomTemplate As String
        Sub ForceApply()
        Sub UnregisterClientAction()

        ''' <summary>The controls a control holds. A hidden anchored one keeps its margins to the control as it is resized, as in WebGUI
        ''' (Mono lays out only the shown ones, then takes a hidden one's old bounds for its margins: React's tabs, hidden until an axis is
        ''' picked, came back 1000 px wide on a page of about 1590 px). It is placed as Mono places a shown one, its margins kept also where
        ''' a parent too small for them leaves it 0 px (setting its bounds took new margins from it: the record's documents list, built in
        ''' a page of 44 x 0 px, then ran past the bottom of its tab).</summary>
        Class ControlCollection
            Inherits SWF.Control.ControlCollection

            Private Shared ReadOnly _right As Reflection.FieldInfo = GetType(SWF.Control).GetField("dist_right", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Private Shared ReadOnly _bottom As Reflection.FieldInfo = GetType(SWF.Control).GetField("dist_bottom", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

            Public Sub New(owner As SWF.Control)
                MyBase.New(owner)
                AddHandler owner.Layout, AddressOf LayoutHidden
            End Sub

            Private Sub LayoutHidden(sender As Object, e As SWF.LayoutEventArgs)
                If TypeOf Owner Is SWF.FlowLayoutPanel OrElse TypeOf Owner Is SWF.TableLayoutPanel Then Return
                Dim area = Owner.DisplayRectangle
                For Each c In Me.Cast(Of SWF.Control)().Where(Function(x) Not Visibility.Own(x) AndAlso x.Dock = SWF.DockStyle.None).ToList()
                    Dim right = If((c.Anchor And SWF.AnchorStyles.Right) = 0, c.Right, area.Right - CInt(_right.GetValue(c)))
                    Dim bottom = If((c.Anchor And SWF.AnchorStyles.Bottom) = 0, c.Bottom, area.Bottom - CInt(_bottom.GetValue(c)))
                    Dim left = If((c.Anchor And SWF.AnchorStyles.Left) = 0, right - c.Width, c.Left)
                    Dim top = If((c.Anchor And SWF.AnchorStyles.Top) = 0, bottom - c.Height, c.Top)
                    Dim bounds As New System.Drawing.Rectangle(left, top, Math.Max(0, right - left), Math.Max(0, bottom - top))
                    If bounds <> c.Bounds Then
                        Dim margins = {_right.GetValue(c), _bottom.GetValue(c)}
                        c.Bounds = bounds
                        _right.SetValue(c, margins(0))
                        _bottom.SetValue(c, margins(1))
                    End If
                Next
            End Sub
        End Class
    End Interface

    ''' <summary>A grid cell; the cells of the stand-in's columns implement it.</summary>
    Public Interface DataGridViewCell
        ''' <summary>
        ''' In Visual WebGUI, DataGridViewCell is the class every grid cell derives from and carries
        ''' all of a cell's members. In this stub it is an interface of these two, so a cell reached
        ''' through it offers only Value and Style.
        ''' </summary>
        Property Value As Object
        Property Style As SWF.DataGridViewCellStyle
    End Interface

End Namespace
