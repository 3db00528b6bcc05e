' Stand-in for Visual WebGUI's enumerations (Gizmox.WebGUI.Forms): the values WinForms has keep WinForms' numbers, so they flow
' into the inherited WinForms properties; the values only Visual WebGUI has take the number of the nearest WinForms look, except
' BorderStyle's, which the controls' own BorderStyle property turns into the nearest WinForms border.
Namespace Global.Gizmox.WebGUI.Forms

    <Flags>
    Public Enum AnchorStyles
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
    End Enum

    Public Enum AutoSizeMode
        GrowAndShrink = 0
        GrowOnly = 1
    End Enum

    Public Enum AutoValidate
        Disable = 0
        EnablePreventFocusChange = 1
        EnableAllowFocusChange = 2
        Inherit = -1
        [On] = 1
    End Enum

    Public Enum BorderStyle
        None = 0
        FixedSingle = 1
        Fixed3D = 2
        Solid = 3
        [Single] = 4
        Solid1 = 5
        Solid2 = 6
        Dotted = 7
        Dashed = 8
        Flat = 9
        [Double] = 10
        FixedDouble = 11
        Bounded = 12
        Custom = 13
        [Static] = 14
        FixedSingle3D = 15
        Clear = 16
        NoBorder = 17
        Inset = 18
        Outset = 19
        Shadow = 20
        ThreeDFlat = 21
        Sunken = 22
        Groove = 23
        Raised = 24
    End Enum

    Public Enum CheckState
        Unchecked = 0
        Checked = 1
        Indeterminate = 2
    End Enum

    Public Enum ComboBoxStyle
        Simple = 0
        DropDown = 1
        DropDownList = 2
    End Enum

    Public Enum DataGridViewAutoSizeColumnMode
        NotSet = 0
        None = 1
        ColumnHeader = 2
        AllCellsExceptHeader = 4
        AllCells = 6
        DisplayedCellsExceptHeader = 8
        DisplayedCells = 10
        Fill = 16
        DisplayedHeader = 2
    End Enum

    Public Enum DataGridViewAutoSizeColumnsMode
        None = 1
        ColumnHeader = 2
        AllCellsExceptHeader = 4
        AllCells = 6
        DisplayedCellsExceptHeader = 8
        DisplayedCells = 10
        Fill = 16
    End Enum

    Public Enum DataGridViewCellBorderStyle
        Custom = 0
        [Single] = 1
        Raised = 2
        Sunken = 3
        None = 4
        SingleVertical = 5
        RaisedVertical = 6
        SunkenVertical = 7
        SingleHorizontal = 8
        RaisedHorizontal = 9
        SunkenHorizontal = 10
        ColumnsOnly = 5
    End Enum

    Public Enum DataGridViewColumnSortMode
        NotSortable = 0
        Automatic = 1
        Programmatic = 2
        ProgrammaticSort = 2
    End Enum

    Public Enum DataGridViewComboBoxDisplayStyle
        ComboBox = 0
        DropDownButton = 1
        [Nothing] = 2
    End Enum

    Public Enum DataGridViewContentAlignment
        NotSet = 0
        TopLeft = 1
        TopCenter = 2
        TopRight = 4
        MiddleLeft = 16
        MiddleCenter = 32
        MiddleRight = 64
        BottomLeft = 256
        BottomCenter = 512
        BottomRight = 1024
    End Enum

    Public Enum DataGridViewRowHeadersWidthSizeMode
        EnableResizing = 0
        DisableResizing = 1
        AutoSizeToAllHeaders = 2
        AutoSizeToDisplayedHeaders = 3
        AutoSizeToFirstHeader = 4
    End Enum

    Public Enum DataGridViewSelectionMode
        CellSelect = 0
        FullRowSelect = 1
        FullColumnSelect = 2
        RowHeaderSelect = 3
        ColumnHeaderSelect = 4
    End Enum

    Public Enum DataGridViewTriState
        NotSet = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum DateTimePickerFormat
        [Long] = 1
        [Short] = 2
        Time = 4
        Custom = 8
    End Enum

    Public Enum Day
        Monday = 0
        Tuesday = 1
        Wednesday = 2
        Thursday = 3
        Friday = 4
        Saturday = 5
        Sunday = 6
        [Default] = 7
    End Enum

    Public Enum DialogResult
        None = 0
        OK = 1
        Cancel = 2
        Abort = 3
        Retry = 4
        Ignore = 5
        Yes = 6
        No = 7
    End Enum

    Public Enum DockStyle
        None = 0
        Top = 1
        Bottom = 2
        Left = 3
        Right = 4
        Fill = 5
    End Enum

    Public Enum FixedPanel
        None = 0
        Panel1 = 1
        Panel2 = 2
    End Enum

    Public Enum FlatStyle
        Flat = 0
        Popup = 1
        Standard = 2
        System = 3
    End Enum

    Public Enum FlowDirection
        LeftToRight = 0
        TopDown = 1
        RightToLeft = 2
        BottomUp = 3
        RightToLeftTopTobottom = 1 ' one under the other, as the screens that use it are designed
    End Enum

    Public Enum FormBorderStyle
        None = 0
        FixedSingle = 1
        Fixed3D = 2
        FixedDialog = 3
        Sizable = 4
        FixedToolWindow = 5
        SizableToolWindow = 6
    End Enum

    Public Enum FormStartPosition
        Manual = 0
        CenterScreen = 1
        WindowsDefaultLocation = 2
        WindowsDefaultBounds = 3
        CenterParent = 4
    End Enum

    Public Enum HorizontalAlignment
        Left = 0
        Right = 1
        Center = 2
        Far = 1
    End Enum

    Public Enum ImageLayout
        None = 0
        Tile = 1
        Center = 2
        Stretch = 3
        Zoom = 4
    End Enum

    Public Enum LeftRightAlignment
        Left = 0
        Right = 1
    End Enum

    Public Enum MaskFormat
        ExcludePromptAndLiterals = 0
        IncludePrompt = 1
        IncludeLiterals = 2
        IncludePromptAndLiterals = 3
    End Enum

    Public Enum Orientation
        Horizontal = 0
        Vertical = 1
    End Enum

    Public Enum RightToLeft
        No = 0
        Yes = 1
        Inherit = 2
    End Enum

    Public Enum ScrollBars
        None = 0
        Horizontal = 1
        Vertical = 2
        Both = 3
    End Enum

    Public Enum SelectionMode
        None = 0
        One = 1
        MultiSimple = 2
        MultiExtended = 3
    End Enum

    Public Enum SizeType
        AutoSize = 0
        Absolute = 1
        Percent = 2
    End Enum

    Public Enum TableLayoutPanelCellBorderStyle
        None = 0
        [Single] = 1
        Inset = 2
        InsetDouble = 3
        Outset = 4
        OutsetDouble = 5
        OutsetPartial = 6
    End Enum

    Public Enum TableLayoutPanelGrowStyle
        FixedSize = 0
        AddRows = 1
        AddColumns = 2
    End Enum

    Public Enum MessageBoxButtons
        OK = 0
        OKCancel = 1
        AbortRetryIgnore = 2
        YesNoCancel = 3
        YesNo = 4
        RetryCancel = 5
    End Enum

    Public Enum MessageBoxIcon
        None = 0
        [Error] = 16
        Hand = 16
        [Stop] = 16
        Question = 32
        Exclamation = 48
        Warning = 48
        Asterisk = 64
        Information = 64
    End Enum

    <Flags>
    Public Enum DataGridViewElementStates
        None = 0
        Displayed = 1
        Frozen = 2
        [ReadOnly] = 4
        Resizable = 8
        ResizableSet = 16
        Selected = 32
        Visible = 64
    End Enum

    Public Enum FormStyle
        Window = 0
        Masked = 1
    End Enum

    ''' <summary>Turns the web borders into the three WinForms draws.</summary>
    Friend Module BorderStyles
        Public Function ToWinForms(style As BorderStyle) As System.Windows.Forms.BorderStyle
            Select Case style
                Case BorderStyle.None, BorderStyle.Clear, BorderStyle.NoBorder
                    Return System.Windows.Forms.BorderStyle.None
                Case BorderStyle.Fixed3D, BorderStyle.FixedSingle3D, BorderStyle.Inset, BorderStyle.Outset, BorderStyle.Shadow,
                     BorderStyle.ThreeDFlat, BorderStyle.Sunken, BorderStyle.Groove, BorderStyle.Raised
                    Return System.Windows.Forms.BorderStyle.Fixed3D
                Case Else
                    Return System.Windows.Forms.BorderStyle.FixedSingle
            End Select
        End Function

        ''' <summary>Draws a control's border in its colours and widths, in the line the style names.</summary>
        Public Sub Paint(control As System.Windows.Forms.Control, g As System.Drawing.Graphics, style As BorderStyle, color As BorderColor, width As BorderWidth)
            If color Is Nothing OrElse ToWinForms(style) = System.Windows.Forms.BorderStyle.None Then Return
            Dim line = System.Windows.Forms.ButtonBorderStyle.Solid
            Select Case style
                Case BorderStyle.Dotted : line = System.Windows.Forms.ButtonBorderStyle.Dotted
                Case BorderStyle.Dashed : line = System.Windows.Forms.ButtonBorderStyle.Dashed
                Case BorderStyle.Fixed3D, BorderStyle.Inset, BorderStyle.Sunken, BorderStyle.Groove : line = System.Windows.Forms.ButtonBorderStyle.Inset
                Case BorderStyle.Outset, BorderStyle.Raised, BorderStyle.Shadow : line = System.Windows.Forms.ButtonBorderStyle.Outset
            End Select
            Dim w = If(width, New BorderWidth(1))
            System.Windows.Forms.ControlPaint.DrawBorder(g, control.ClientRectangle, color.Left, w.Left, line, color.Top, w.Top, line,
                                                         color.Right, w.Right, line, color.Bottom, w.Bottom, line)
        End Sub
    End Module

End Namespace
