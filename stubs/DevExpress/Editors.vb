' Stand-in for DevExpress editors (DateEdit, CalcEdit, the repository items used as grid cell
' editors, their buttons and masks), written from the program's calls and built on WinForms.
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ''' <summary>
    ''' Editors here are WinForms text boxes that keep a typed value (EditValue) and show it through
    ''' the repository item's formats, while DevExpress editors are controls that draw themselves.
    ''' BaseEdit turns text into EditValue when the user leaves the box or the program sets Text.
    ''' Each editor shows the display format when it is not focused and the edit format while it is
    ''' focused. The repository items mostly hold settings: appearance, look-and-feel, masks and the
    ''' BeginInit/EndInit calls are kept here but change nothing, while DevExpress applies them.
    ''' </summary>
    Public Enum ImageLocation
        [Default]
        MiddleCenter
    End Enum

    Public Enum NavigatorButtonsTextLocation
        None
        Center
    End Enum

    ''' <summary>A text box that holds a value (EditValue) and shows it as text.</summary>
    Public MustInherit Class BaseEdit
        Inherits TextBox

        Private mUpdating As Boolean

        Public Property AllowHtmlTextInToolTip As DefaultBoolean = DefaultBoolean.Default
        Public Property ToolTipIconType As ToolTipIconType

        Protected MustOverride ReadOnly Property Item As RepositoryItem

        ''' <summary>The value; Nothing when empty.</summary>
        Public Overridable Property EditValue As Object

        ''' <summary>Turns typed text into a value; Nothing when it is empty or not readable.</summary>
        Protected MustOverride Function ParseText(text As String, ByRef value As Object) As Boolean

        ''' <summary>The text shown for the value while the editor is not being typed in.</summary>
        Protected Overridable Function DisplayText() As String
            If EditValue Is Nothing Then Return Item.NullText
            Return Item.DisplayFormat.GetDisplayText(EditValue)
        End Function

        Protected Overridable Function EditText() As String
            If EditValue Is Nothing Then Return ""
            Return Item.EditFormat.GetDisplayText(EditValue)
        End Function

        Protected Sub ShowValue()
            mUpdating = True
            MyBase.Text = If(Focused, EditText(), DisplayText())
            mUpdating = False
        End Sub

        ''' <summary>Setting the text sets the value read from it.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If mUpdating OrElse Item Is Nothing Then
                    MyBase.Text = value
                    Return
                End If
                Dim parsed As Object = Nothing
                ParseText(value, parsed)
                EditValue = parsed
            End Set
        End Property

        ''' <summary>Reads what the user typed into the value.</summary>
        Protected Sub PostText()
            Dim parsed As Object = Nothing
            If ParseText(MyBase.Text, parsed) Then EditValue = parsed Else ShowValue()
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            MyBase.OnEnter(e)
            ShowValue()
            SelectAll()
        End Sub

        ' The typed text becomes the value before the program's Leave handlers read it.
        Protected Overrides Sub OnLeave(e As EventArgs)
            PostText()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            ShowValue()
        End Sub
    End Class

    ''' <summary>A date editor: a text box with a drop-down calendar.</summary>
    Public Class DateEdit
        Inherits BaseEdit

        Private mValue As Object
        Private ReadOnly mButton As New Button
        Private mDropDown As ToolStripDropDown

        ''' <summary>
        ''' The drop-down is a WinForms MonthCalendar in a ToolStripDropDown. It has no time part
        ''' and no Today or Clear buttons, which the DevExpress date popup shows.
        ''' </summary>
        Public Sub New()
            mButton.Text = "▼"
            mButton.Dock = DockStyle.Right
            mButton.Width = 18
            mButton.TabStop = False
            mButton.Cursor = Cursors.Default
            AddHandler mButton.Click, AddressOf ButtonClicked
            Controls.Add(mButton)
        End Sub

        Public ReadOnly Property Properties As New RepositoryItemDateEdit

        Protected Overrides ReadOnly Property Item As RepositoryItem
            Get
                Return Properties
            End Get
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return mValue
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then
                    mValue = Nothing
                ElseIf TypeOf value Is Date Then
                    mValue = value
                Else
                    Dim parsed As Object = Nothing
                    ParseText(value.ToString(), parsed)
                    mValue = parsed
                End If
                ShowValue()
            End Set
        End Property

        ''' <summary>The date; Date.MinValue when the editor is empty.</summary>
        Public Property DateTime As Date
            Get
                If mValue Is Nothing Then Return Date.MinValue
                Return CDate(mValue)
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function DisplayText() As String
            If mValue Is Nothing Then Return Properties.NullText
            If Properties.DisplayFormat.FormatString <> "" Then Return Properties.DisplayFormat.GetDisplayText(mValue)
            Return CDate(mValue).ToString("d")
        End Function

        Protected Overrides Function EditText() As String
            Return DisplayText()
        End Function

        Protected Overrides Function ParseText(text As String, ByRef value As Object) As Boolean
            Dim d As Date
            If String.IsNullOrWhiteSpace(text) Then value = Nothing : Return True
            If Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then value = d : Return True
            value = Nothing
            Return False
        End Function

        Private Sub ButtonClicked(sender As Object, e As EventArgs)
            Dim calendar As New MonthCalendar With {.MaxSelectionCount = 1}
            If mValue IsNot Nothing Then calendar.SetDate(CDate(mValue))
            mDropDown = New ToolStripDropDown With {.Padding = Padding.Empty}
            mDropDown.Items.Add(New ToolStripControlHost(calendar) With {.Margin = Padding.Empty, .Padding = Padding.Empty})
            AddHandler calendar.DateSelected, Sub(s, a)
                                                  DateTime = a.Start.Date
                                                  mDropDown.Close()
                                              End Sub
            mDropDown.Show(Me, New Point(0, Height))
        End Sub
    End Class

    ''' <summary>A number editor: a right-aligned text box holding a Decimal.</summary>
    Public Class CalcEdit
        Inherits BaseEdit

        Private mValue As Object

        ''' <summary>
        ''' Only the alignment is set. No calculator drop-down is offered here, though a DevExpress
        ''' CalcEdit opens one from its button.
        ''' </summary>
        Public Sub New()
            TextAlign = HorizontalAlignment.Right
        End Sub

        Public ReadOnly Property Properties As New RepositoryItemCalcEdit

        Protected Overrides ReadOnly Property Item As RepositoryItem
            Get
                Return Properties
            End Get
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return mValue
            End Get
            Set(value As Object)
                Dim parsed As Object = Nothing
                If value Is Nothing OrElse IsDBNull(value) Then
                    mValue = Nothing
                ElseIf TypeOf value Is String Then
                    ParseText(CStr(value), parsed)
                    mValue = parsed
                Else
                    mValue = CDec(value)
                End If
                ShowValue()
            End Set
        End Property

        ''' <summary>The number; 0 when the editor is empty.</summary>
        Public Property Value As Decimal
            Get
                If mValue Is Nothing Then Return 0D
                Return CDec(mValue)
            End Get
            Set(value As Decimal)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ParseText(text As String, ByRef value As Object) As Boolean
            Dim d As Decimal
            If String.IsNullOrWhiteSpace(text) Then value = Nothing : Return True
            If Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then value = d : Return True
            value = Nothing
            Return False
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Ellipsis
        Combo
        DropDown
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
    End Enum

    Public Enum EditValueChangedFiringMode
        [Default]
        Buffered
    End Enum

    Public Enum FilterButtonShowMode
        [Default]
        Button
        SmartTag
    End Enum

    Public Enum ResizeMode
        [Default]
        FrameResize
        LiveResize
    End Enum

    Public Enum ShowDropDown
        SingleClick
        DoubleClick
        Never
    End Enum

    Public Enum SpinStyles
        Vertical
        Horizontal
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum WeekNumberRule
        [Default]
        FirstDay
        FirstFullWeek
        FirstFourDayWeek
    End Enum

    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        ''' <summary>
        ''' Only kind is kept. The caption, width, image, tooltip and the other arguments are
        ''' dropped, while DevExpress stores them on the button.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageLocation As ImageLocation, image As Image, shortcut As KeyShortcut, appearance As AppearanceObject,
                       toolTip As String, tag As Object, superTip As Object, enableImageTransparency As Boolean)
            Me.Kind = kind
        End Sub

        Public ReadOnly Property Kind As ButtonPredefines
    End Class

    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)

        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub
    End Class

    Public Class ComboBoxItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of Object)

        Public Sub AddRange(items As Object())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub CustomDisplayTextEventHandler(sender As Object, e As CustomDisplayTextEventArgs)

    Public Class CustomDisplayTextEventArgs
        Inherits EventArgs

        Public Sub New(value As Object, displayText As String)
            Me.Value = value
            Me.DisplayText = displayText
        End Sub

        Public ReadOnly Property Value As Object
        Public Property DisplayText As String
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        DateTime
        Numeric
        RegEx
        Simple
    End Enum

    Public Enum AutoCompleteType
        [Default]
        None
        Strong
    End Enum

    Public Class MaskProperties
        Public Property AutoComplete As AutoCompleteType
        ''' <summary>
        ''' The mask is only stored. No editor here limits or completes input with it, as DevExpress
        ''' editors do when MaskType is set.
        ''' </summary>
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Enum ExportMode
        [Default]
        Value
        DisplayText
    End Enum

    ''' <summary>The settings of an editor; also the editor of a grid column (GridColumn.ColumnEdit).</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property AccessibleRole As AccessibleRole
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property AppearanceFocused As New AppearanceObject
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject
        Public Property AutoHeight As Boolean = True
        Public Property BorderStyle As BorderStyles
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public Property EditValueChangedFiringMode As EditValueChangedFiringMode
        Public Property ExportMode As ExportMode
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property Name As String = ""
        Public Property NullText As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public Property CharacterCasing As CharacterCasing
        Public ReadOnly Property Mask As New MaskProperties

        ''' <summary>Raised for each cell of a column using this editor, to get the text it shows.</summary>
        Public Event CustomDisplayText As CustomDisplayTextEventHandler

        Friend ReadOnly Property HasCustomDisplayText As Boolean
            Get
                Return CustomDisplayTextEvent IsNot Nothing
            End Get
        End Property

        Friend Function GetCustomDisplayText(sender As Object, value As Object, text As String) As String
            Dim e As New CustomDisplayTextEventArgs(value, text)
            RaiseEvent CustomDisplayText(sender, e)
            Return e.DisplayText
        End Function
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property TextEditStyle As TextEditStyles

        ''' <summary>Raised when the user presses the button of a cell using this editor.</summary>
        Public Event ButtonClick As ButtonPressedEventHandler

        Friend Sub RaiseButtonClick(sender As Object)
            ' The args always carry the first button of Buttons, or a new one when there is none.
            ' A handler therefore cannot tell which of several buttons was pressed, as it can in
            ' DevExpress.
            Dim b As EditorButton = If(Buttons.Count > 0, Buttons(0), New EditorButton())
            RaiseEvent ButtonClick(sender, New ButtonPressedEventArgs(b))
        End Sub
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property AppearanceDropDown As New AppearanceObject
        Public Property CloseUpKey As KeyShortcut
        Public Property PopupResizeMode As ResizeMode
        Public Property ShowDropDown As ShowDropDown
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Public ReadOnly Property AppearanceDropDownHeader As New AppearanceObject
        Public ReadOnly Property AppearanceDropDownHeaderHighlight As New AppearanceObject
        Public ReadOnly Property AppearanceDropDownHighlight As New AppearanceObject
        Public ReadOnly Property AppearanceWeekNumber As New AppearanceObject
        Public Property VistaDisplayMode As DefaultBoolean = DefaultBoolean.Default
        Public Property VistaEditTime As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemTimeEdit
        Public Property WeekNumberRule As WeekNumberRule
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit

        Public Property SpinStyle As SpinStyles
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemPopupBase
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Public ReadOnly Property Items As New ComboBoxItemCollection
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RepositoryItem)

        Public Sub AddRange(items As RepositoryItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

End Namespace
