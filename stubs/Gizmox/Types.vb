' Stand-in for Visual WebGUI's value types, event arguments, cursors, text-box validation, file upload dialog and application events (Gizmox.WebGUI.Forms).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports SWF = System.Windows.Forms

Namespace Global.Gizmox.WebGUI.Forms

    ''' <summary>The colour of each side of a control's border.</summary>
    Public Class BorderColor
        Public Property Left As Color
        Public Property Top As Color
        Public Property Right As Color
        Public Property Bottom As Color

        Public Sub New(all As Color)
            Me.New(all, all, all, all)
        End Sub

        Public Sub New(left As Color, top As Color, right As Color, bottom As Color)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub

        Public Shared Widening Operator CType(all As Color) As BorderColor
            Return New BorderColor(all)
        End Operator
    End Class

    ''' <summary>The width in pixels of each side of a control's border.</summary>
    Public Class BorderWidth
        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer

        Public Sub New(all As Integer)
            Left = all : Top = all : Right = all : Bottom = all
        End Sub

        Public Shared Widening Operator CType(all As Integer) As BorderWidth
            Return New BorderWidth(all)
        End Operator
    End Class

    ''' <summary>Inner or outer spacing; turns into and from the WinForms Padding.</summary>
    Public Structure Padding
        Public Left, Top, Right, Bottom As Integer

        Public Sub New(all As Integer)
            Me.New(all, all, all, all)
        End Sub

        Public Sub New(left As Integer, top As Integer, right As Integer, bottom As Integer)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub

        Public Shared Widening Operator CType(p As Padding) As SWF.Padding
            Return New SWF.Padding(p.Left, p.Top, p.Right, p.Bottom)
        End Operator

        Public Shared Widening Operator CType(p As SWF.Padding) As Padding
            Return New Padding(p.Left, p.Top, p.Right, p.Bottom)
        End Operator
    End Structure

    ''' <summary>Messages to the user, as the WinForms message box shows them.</summary>
    Public NotInheritable Class MessageBox
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As SWF.DialogResult
            Return SWF.MessageBox.Show(SWF.Form.ActiveForm, text, caption, CType(buttons, SWF.MessageBoxButtons), CType(icon, SWF.MessageBoxIcon))
        End Function
    End Class

    ''' <summary>The mouse pointers, as the WinForms cursors.</summary>
    Public NotInheritable Class Cursors
        Public Shared ReadOnly Property [Default] As SWF.Cursor = SWF.Cursors.Default
        Public Shared ReadOnly Property WaitCursor As SWF.Cursor = SWF.Cursors.WaitCursor
        Public Shared ReadOnly Property Hand As SWF.Cursor = SWF.Cursors.Hand
        Public Shared ReadOnly Property Arrow As SWF.Cursor = SWF.Cursors.Arrow
    End Class

    ''' <summary>A rule a text box's text must follow: a regular expression and the message shown when the text breaks it.</summary>
    Public Class TextBoxValidation
        Public ReadOnly Property Name As String
        Public ReadOnly Property Pattern As String
        Public ReadOnly Property Message As String

        Public Sub New(name As String, pattern As String, message As String)
            Me.Name = name : Me.Pattern = pattern : Me.Message = message
        End Sub

        ''' <summary>A rule given as the browser's check, String(value).match(/regex/): the regex is the pattern.</summary>
        Public Sub New(expression As String, message As String)
            Me.New("", Regex.Match(expression, "/(.*)/").Groups(1).Value, message)
        End Sub

        ''' <summary>True when the whole text matches the pattern.</summary>
        Public Function IsValid(text As String) As Boolean
            Return Regex.IsMatch(If(text, ""), "^(?:" & Pattern & ")$")
        End Function
    End Class

    Public Delegate Sub KeyEventHandler(sender As Object, e As KeyEventArgs)
    Public Delegate Sub KeyPressEventHandler(sender As Object, e As KeyPressEventArgs)
    Public Delegate Sub DataGridViewCellEventHandler(sender As Object, e As DataGridViewCellEventArgs)
    Public Delegate Sub DataGridViewCellCancelEventHandler(sender As Object, e As DataGridViewCellCancelEventArgs)
    Public Delegate Sub FormClosingEventHandler(sender As Object, e As FormClosingEventArgs)
    Public Delegate Sub FormClosedEventHandler(sender As Object, e As FormClosedEventArgs)
    Public Delegate Sub LinkLabelLinkClickedEventHandler(sender As Object, e As LinkLabelLinkClickedEventArgs)

    Public Class KeyEventArgs
        Inherits SWF.KeyEventArgs
        Public Sub New(keyData As SWF.Keys)
            MyBase.New(keyData)
        End Sub
    End Class

    Public Class KeyPressEventArgs
        Inherits SWF.KeyPressEventArgs
        Public Sub New(keyChar As Char)
            MyBase.New(keyChar)
        End Sub
    End Class

    Public Class DataGridViewCellEventArgs
        Inherits SWF.DataGridViewCellEventArgs
        Public Sub New(columnIndex As Integer, rowIndex As Integer)
            MyBase.New(columnIndex, rowIndex)
        End Sub
    End Class

    Public Class DataGridViewCellCancelEventArgs
        Inherits SWF.DataGridViewCellCancelEventArgs
        Public Sub New(columnIndex As Integer, rowIndex As Integer)
            MyBase.New(columnIndex, rowIndex)
        End Sub
    End Class

    Public Class FormClosingEventArgs
        Inherits SWF.FormClosingEventArgs
        Public Sub New(closeReason As SWF.CloseReason, cancel As Boolean)
            MyBase.New(closeReason, cancel)
        End Sub
    End Class

    Public Class FormClosedEventArgs
        Inherits SWF.FormClosedEventArgs
        Public Sub New(closeReason As SWF.CloseReason)
            MyBase.New(closeReason)
        End Sub
    End Class

    Public Class LinkLabelLinkClickedEventArgs
        Inherits SWF.LinkLabelLinkClickedEventArgs
        Public Sub New(link As SWF.LinkLabel.Link)
            MyBase.New(link)
        End Sub
    End Class

    ''' <summary>A component of a screen that can be dragged (the grid).</summary>
    Public Interface Component
        Property AllowDrag As Boolean
    End Interface

    ''' <summary>A range of dates; turns into the WinForms one.</summary>
    Public Class SelectionRange
        Public ReadOnly Property Start As Date
        Public ReadOnly Property [End] As Date

        Public Sub New(start As Date, [end] As Date)
            Me.Start = start : Me.End = [end]
        End Sub

        Public Shared Widening Operator CType(range As SelectionRange) As SWF.SelectionRange
            Return New SWF.SelectionRange(range.Start, range.End)
        End Operator
    End Class

    ''' <summary>The request and session the screens run in: the web context the program's start set up on this machine.</summary>
    Friend NotInheritable Class WebContext
        Implements Common.Interfaces.IContext, Common.Interfaces.ISessionHandle
        Public Shared ReadOnly Current As New WebContext()

        Public ReadOnly Property HttpContext As System.Web.HttpContext Implements Common.Interfaces.IContext.HttpContext
            Get
                Return System.Web.HttpContext.Current
            End Get
        End Property

        Public ReadOnly Property Session As Common.Interfaces.ISessionHandle Implements Common.Interfaces.IContext.Session
            Get
                Return Me
            End Get
        End Property

        Public Property IsLoggedOn As Boolean = True Implements Common.Interfaces.ISessionHandle.IsLoggedOn

        Public ReadOnly Property SessionID As String Implements Common.Interfaces.ISessionHandle.SessionID
            Get
                Return HttpContext?.Session?.SessionID
            End Get
        End Property

        ''' <summary>Makes form the main form: it fills the screen as the page fills the browser, the forms open now are hidden and close with it.</summary>
        Public Sub Transfer(form As SWF.Form) Implements Common.Interfaces.IContext.Transfer
            Dim previous = SWF.Application.OpenForms.Cast(Of SWF.Form)().Where(Function(f) f IsNot form AndAlso f.Visible).ToList()
            form.FormBorderStyle = SWF.FormBorderStyle.None : form.StartPosition = SWF.FormStartPosition.Manual : form.Bounds = SWF.Screen.PrimaryScreen.WorkingArea
            AddHandler form.FormClosed, Sub() previous.ForEach(Sub(f) f.Close())
            form.Show()
            previous.ForEach(Sub(f) f.Hide())
        End Sub

        ''' <summary>Goes to the page url names ("Inicial.wgx"): the program's (or, when another program hosts it, the caller's) form of that name becomes the main form.</summary>
        <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
        Public Sub Redirect(url As String) Implements Common.Interfaces.IContext.Redirect
            Dim page = IO.Path.GetFileNameWithoutExtension(url)
            Dim programs = {Reflection.Assembly.GetEntryAssembly(), Reflection.Assembly.GetCallingAssembly()}.Where(Function(a) a IsNot Nothing)
            Dim formType = programs.SelectMany(Function(a) a.GetTypes()).FirstOrDefault(Function(t) t.Name = page AndAlso GetType(SWF.Form).IsAssignableFrom(t))
            If formType IsNot Nothing Then Transfer(CType(Activator.CreateInstance(formType), SWF.Form))
        End Sub
    End Class

    ''' <summary>The application: the timeout raised after the session has been idle as long as a web session lives.</summary>
    Public NotInheritable Class Application
        Private Shared _handlers As EventHandler
        Private Shared WithEvents _idle As SWF.Timer
        Private Shared ReadOnly _filter As New IdleFilter()

        ''' <summary>Minutes without input after which the session times out (a web session's default lifetime).</summary>
        Public Const TimeoutMinutes As Integer = 20

        Public Shared Custom Event BeforeApplicationTimeout As EventHandler
            AddHandler(value As EventHandler)
                _handlers = CType([Delegate].Combine(_handlers, value), EventHandler)
                If _idle Is Nothing Then
                    _idle = New SWF.Timer With {.Interval = TimeoutMinutes * 60000}
                    SWF.Application.AddMessageFilter(_filter)
                    _idle.Start()
                End If
            End AddHandler
            RemoveHandler(value As EventHandler)
                _handlers = CType([Delegate].Remove(_handlers, value), EventHandler)
            End RemoveHandler
            RaiseEvent(sender As Object, e As EventArgs)
                If _handlers IsNot Nothing Then _handlers(sender, e)
            End RaiseEvent
        End Event

        Private Shared Sub Idle_Tick(sender As Object, e As EventArgs) Handles _idle.Tick
            _idle.Stop()
            RaiseEvent BeforeApplicationTimeout(Nothing, EventArgs.Empty)
        End Sub

        ''' <summary>Restarts the idle count on each key or mouse input.</summary>
        Private Class IdleFilter
            Implements SWF.IMessageFilter
            Public Function PreFilterMessage(ByRef m As SWF.Message) As Boolean Implements SWF.IMessageFilter.PreFilterMessage
                If (m.Msg >= &H100 AndAlso m.Msg <= &H109) OrElse (m.Msg >= &H201 AndAlso m.Msg <= &H20E) Then
                    _idle.Stop() : _idle.Start()
                End If
                Return False
            End Function
        End Class
    End Class

    ''' <summary>
    ''' The upload dialog: ShowDialog returns at once; the user's choice of local files arrives through FileOk and Closed,
    ''' with the chosen files in Files/File.
    ''' </summary>
    Public Class OpenFileDialog
        Inherits System.ComponentModel.Component

        Public Property FileName As String = ""
        Public Property Filter As String = ""
        Public Property Title As String = ""
        Public Property Multiselect As Boolean
        Public Property Theme As String = ""
        ''' <summary>Largest file accepted, in bytes (0: any size).</summary>
        Public Property MaxFileSize As Integer
        Public Property DialogResult As SWF.DialogResult = SWF.DialogResult.None
        Public ReadOnly Property Files As New FileCollection()

        Public Event FileOk As CancelEventHandler
        Public Event Closed As EventHandler

        ''' <summary>The first chosen file, or Nothing.</summary>
        Public ReadOnly Property File As Common.Resources.HttpPostedFileHandle
            Get
                Return If(Files.Count > 0, Files(0), Nothing)
            End Get
        End Property

        ''' <summary>The chosen files by name (enumerating gives the names), or by position.</summary>
        Public Class FileCollection
            Inherits System.Collections.Specialized.NameObjectCollectionBase

            Default Public ReadOnly Property Item(index As Integer) As Common.Resources.HttpPostedFileHandle
                Get
                    Return CType(BaseGet(index), Common.Resources.HttpPostedFileHandle)
                End Get
            End Property

            Default Public ReadOnly Property Item(name As String) As Common.Resources.HttpPostedFileHandle
                Get
                    Return CType(BaseGet(name), Common.Resources.HttpPostedFileHandle)
                End Get
            End Property

            Friend Sub Add(file As Common.Resources.HttpPostedFileHandle)
                BaseAdd(file.PostedFileName, file)
            End Sub

            Friend Sub Clear()
                BaseClear()
            End Sub
        End Class

        Public Function ShowDialog() As SWF.DialogResult
            Dim ui = Threading.SynchronizationContext.Current
            If ui Is Nothing Then ui = New SWF.WindowsFormsSynchronizationContext()
            Dim sessao = System.Web.HttpContext.Current
            ui.Post(Sub(state)
                        System.Web.HttpContext.Current = sessao ' the handler runs in the session it was started from
                        Choose()
                    End Sub, Nothing)
            Return SWF.DialogResult.None
        End Function

        Private Sub Choose()
            Files.Clear()
            Using dlg As New SWF.OpenFileDialog With {.Filter = Filter, .Multiselect = Multiselect, .Title = Title}
                DialogResult = dlg.ShowDialog(SWF.Form.ActiveForm)
                If DialogResult = SWF.DialogResult.OK Then
                    For Each f In dlg.FileNames
                        If MaxFileSize <= 0 OrElse New IO.FileInfo(f).Length <= MaxFileSize Then Files.Add(New Common.Resources.HttpPostedFileHandle(f))
                    Next
                    If Files.Count = 0 Then DialogResult = SWF.DialogResult.Cancel
                End If
            End Using
            If DialogResult = SWF.DialogResult.OK Then
                FileName = File.PostedFileName
                Dim e As New CancelEventArgs()
                RaiseEvent FileOk(Me, e)
                If e.Cancel Then DialogResult = SWF.DialogResult.Cancel
            End If
            RaiseEvent Closed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A control's Visible as WebGUI reads it: its own setting, whether or not its parent shows (Mono keeps it in is_visible).</summary>
    Friend Module Visibility
        Private ReadOnly _flag As Reflection.FieldInfo = GetType(SWF.Control).GetField("is_visible", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        Public Function Own(control As SWF.Control) As Boolean
            Return CBool(_flag.GetValue(control))
        End Function
    End Module

    ''' <summary>
    ''' A button's, radio button's or check box's text as the browser shows it: whole, in the page's font (Tahoma). Mono draws a wider
    ''' font and wraps what no longer fits onto a line the box hides, so the box widens to its text as Mono draws it (a radio button's
    ''' or check box's text as Mono's own auto size measures it, with 4 px around it and the 15 px glyph; a button's text and 2 px); one
    ''' with its check on the right keeps the check in place and widens to the left, not past its parent's edge (EDITAR PERFIL's boxes),
    ''' one placed by hand (not in a flow or table panel) widens to the right no further than the nearest shown neighbour on its line
    ''' that its letters would reach past its check (Diversos » Escola's Tesoureiro "Masculino" hid "Feminino"'s circle), again when
    ''' shown, its neighbours then placed; its text then ending in an ellipsis where it is still too long. A button widens where that
    ''' takes no room from its neighbours: as the whole of a parent too narrow for it (a report bar's 40 px PE001 user control), which
    ''' widens with it and which a flow panel then places as before, or, one line high, about its centre
    ''' where it then covers no other shown control of its parent (REGISTAR FALTA's "Justificação da falta", Auxílios' "Municípios").
    ''' </summary>
    Friend Module TextFit
        Public Sub Widen(box As SWF.ButtonBase)
            If box.Text.Length = 0 Then Return
            Dim measured = SWF.TextRenderer.MeasureText(box.Text, box.Font).Width
            Dim room = measured + If(TypeOf box Is SWF.Button, 2, 19) + box.Padding.Horizontal
            If Not TypeOf box Is SWF.Button Then
                Dim wide = Math.Max(box.Width, room), checkAlign As ContentAlignment = CObj(box).CheckAlign
                If (checkAlign And (ContentAlignment.TopRight Or ContentAlignment.MiddleRight Or ContentAlignment.BottomRight)) = 0 Then
                    Dim placed = box.Parent IsNot Nothing AndAlso box.Dock = SWF.DockStyle.None AndAlso Not TypeOf box.Parent Is SWF.FlowLayoutPanel AndAlso Not TypeOf box.Parent Is SWF.TableLayoutPanel
                    Dim ink = room - measured + SWF.TextRenderer.MeasureText(box.Text, box.Font, Size.Empty, SWF.TextFormatFlags.NoPadding).Width
                    box.Width = If(Not placed, wide, box.Parent.Controls.Cast(Of SWF.Control)().Where(Function(c) Visibility.Own(c) AndAlso c.Left - box.Left >= 19 AndAlso c.Left - box.Left < ink AndAlso box.Bounds.Contains(box.Left, c.Top + c.Height \ 2)).Select(Function(c) c.Left - box.Left).Concat({wide}).Min())
                Else
                    Dim left = Math.Min(box.Left, Math.Max(0, box.Right - wide))
                    box.SetBounds(left, box.Top, box.Right - left, box.Height)
                End If
                box.AutoEllipsis = box.Width < wide
            ElseIf box.Parent IsNot Nothing AndAlso box.Left <= 0 AndAlso box.Parent.Width < room AndAlso box.Right >= box.Parent.Width Then
                box.Width = room
                box.Parent.MinimumSize = New Size(room, box.Parent.MinimumSize.Height)
            ElseIf box.Parent IsNot Nothing AndAlso box.Width < room AndAlso box.Height < 2 * box.Font.Height AndAlso box.Dock = SWF.DockStyle.None AndAlso box.Text.Trim() <> "" Then
                Dim wider As New Rectangle(box.Left - (room - box.Width) \ 2, box.Top, room, box.Height)
                If box.Parent.ClientRectangle.Contains(wider) AndAlso Not box.Parent.Controls.Cast(Of SWF.Control)().Any(Function(c) c IsNot box AndAlso Visibility.Own(c) AndAlso c.Bounds.IntersectsWith(wider)) Then box.Bounds = wider
            End If
        End Sub

        ''' <summary>
        ''' The radio buttons, check boxes and labels of a flow panel, whole within it as the browser shows them: one higher than the
        ''' panel (the 24 px options of the absence dialogs' 18 px panels, JAutorizacaoNaoDocente's 23 px "Observações:") takes the
        ''' panel's inner height from its top, with no margin above or below it, and a row that does not wrap takes what it runs past
        ''' the panel from the spaces left before its controls (Diversos » Escola's "Sexo" options).
        ''' </summary>
        Public Sub Fit(panel As SWF.FlowLayoutPanel)
            If panel.AutoSize Then Return
            Dim boxes = panel.Controls.OfType(Of SWF.ButtonBase)().Where(Function(b) Not TypeOf b Is SWF.Button).ToList()
            For Each box In boxes.Cast(Of SWF.Control)().Concat(panel.Controls.OfType(Of SWF.Label)()).Where(Function(b) b.Height + b.Margin.Vertical > panel.ClientSize.Height AndAlso panel.ClientSize.Height >= SWF.TextRenderer.MeasureText(b.Text, b.Font).Height)
                box.Margin = New SWF.Padding(box.Margin.Left, 0, box.Margin.Right, 0)
                box.Anchor = SWF.AnchorStyles.Top Or SWF.AnchorStyles.Left
                box.Height = panel.ClientSize.Height
            Next
            Dim spaced = panel.Controls.Cast(Of SWF.Control)().Where(Function(c) Visibility.Own(c) AndAlso c.Margin.Left > 3).ToList()
            Dim over = panel.Controls.Cast(Of SWF.Control)().Where(AddressOf Visibility.Own).Sum(Function(c) c.Width + c.Margin.Horizontal) - panel.ClientSize.Width
            If panel.WrapContents OrElse panel.FlowDirection <> SWF.FlowDirection.LeftToRight OrElse over <= 0 OrElse spaced.Count = 0 Then Return
            For Each box In spaced
                box.Margin = New SWF.Padding(Math.Max(3, box.Margin.Left - (over + spaced.Count - 1) \ spaced.Count), box.Margin.Top, box.Margin.Right, box.Margin.Bottom)
            Next
        End Sub
    End Module

End Namespace
