' Stands in for the commercial control suite's editors (namespace XtraEditors): button, label, check
' box, radio group and date box, each built on a WinForms control.

Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
    End Enum

    ' The settings object behind an editor's Properties.
    Public Class EditProperties
        Implements System.ComponentModel.ISupportInitialize

        Friend Sub New(appearanceChanged As Action)
            Appearance = New AppearanceObject(appearanceChanged)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        ''' <summary>
        ''' Both do nothing here; in the suite they bracket a batch of property changes so the
        ''' editor updates once, at EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckEditProperties
        Inherits EditProperties

        Private ReadOnly _owner As CheckEdit

        Friend Sub New(owner As CheckEdit)
            MyBase.New(Sub() owner.Properties.Appearance.ApplyTo(owner))
            _owner = owner
        End Sub

        Public Property Caption As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property
    End Class

    Public Class RadioGroupProperties
        Inherits EditProperties

        Friend Sub New(appearanceChanged As Action, itemsChanged As Action)
            MyBase.New(appearanceChanged)
            Items = New RadioGroupItemCollection(itemsChanged)
        End Sub

        Public ReadOnly Property Items As RadioGroupItemCollection
    End Class

    Public Class ButtonEditProperties
        Inherits EditProperties

        Friend Sub New(appearanceChanged As Action)
            MyBase.New(appearanceChanged)
        End Sub

        Public ReadOnly Property Buttons As New List(Of EditorButton)
    End Class

    Public Class MaskProperties
        Public Property EditMask As String = ""
    End Class

    Public Class DateEditProperties
        Inherits ButtonEditProperties

        Friend Sub New(appearanceChanged As Action)
            MyBase.New(appearanceChanged)
        End Sub

        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property Mask As New MaskProperties
        Public ReadOnly Property VistaTimeProperties As New ButtonEditProperties(Nothing)
    End Class

    ' Paints its caption itself, centred on the face, as the suite does: Mono's button leaves the
    ' caption out when its line is taller than the face less 8 pixels, as on a button the form scaled down.
    Public Class SimpleButton
        Inherits Button

        Private _painting As Boolean

        Public Sub New()
            Appearance = New AppearanceObject(Sub() Appearance.ApplyTo(Me))
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        Public Overrides Property Text As String
            Get
                Return If(_painting, "", MyBase.Text)
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            _painting = True
            MyBase.OnPaint(e)
            _painting = False
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label

        Private _borderStyle As BorderStyles

        Public Sub New()
            Appearance = New AppearanceObject(Sub() Appearance.ApplyTo(Me))
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        ' The label keeps the size the form gives it.
        Public Property AutoSizeMode As LabelAutoSizeMode

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyles)
                _borderStyle = value
                MyBase.BorderStyle = If(value = BorderStyles.Simple, System.Windows.Forms.BorderStyle.FixedSingle, System.Windows.Forms.BorderStyle.None)
            End Set
        End Property
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Public Sub New()
            Properties = New CheckEditProperties(Me)
        End Sub

        Public ReadOnly Property Properties As CheckEditProperties

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = CBool(value)
            End Set
        End Property
    End Class

    ' One radio button per item, side by side; SelectedIndex is -1 until one is chosen.
    Public Class RadioGroup
        Inherits Panel

        Private ReadOnly _radios As New List(Of RadioButton)
        Private _selectedIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            Properties = New RadioGroupProperties(Sub() Properties.Appearance.ApplyTo(Me), AddressOf RebuildRadios)
        End Sub

        Public ReadOnly Property Properties As RadioGroupProperties

        Public Property SelectedIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= Properties.Items.Count OrElse value = _selectedIndex Then Return
                _selectedIndex = value
                ShowSelection()
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' EditValue is read-only in this stub; the suite's RadioGroup also lets it be set, which
        ''' selects the item holding that value.
        ''' </summary>
        Public ReadOnly Property EditValue As Object
            Get
                If _selectedIndex < 0 Then Return Nothing
                Return Properties.Items(_selectedIndex).Value
            End Get
        End Property

        Private Sub RebuildRadios()
            For Each rb As RadioButton In _radios
                Controls.Remove(rb)
                rb.Dispose()
            Next
            _radios.Clear()
            For Each item As RadioGroupItem In Properties.Items
                Dim rb As New RadioButton With {.Text = item.Description, .AutoCheck = False}
                AddHandler rb.Click, Sub(s, e) SelectedIndex = _radios.IndexOf(DirectCast(s, RadioButton))
                _radios.Add(rb)
                Controls.Add(rb)
            Next
            If _selectedIndex >= _radios.Count Then _selectedIndex = -1
            ShowSelection()
            PerformLayout()
        End Sub

        Private Sub ShowSelection()
            For i As Integer = 0 To _radios.Count - 1
                _radios(i).Checked = (i = _selectedIndex)
            Next
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If _radios.Count = 0 Then Return
            Dim w As Integer = ClientSize.Width \ _radios.Count
            For i As Integer = 0 To _radios.Count - 1
                _radios(i).SetBounds(i * w, 0, w, ClientSize.Height)
            Next
        End Sub
    End Class

    ' A text box that may be empty, with a calendar drop-down at its right.
    Public Class DateEdit
        Inherits UserControl

        Private ReadOnly _box As New TextBox With {.Dock = DockStyle.Fill}
        Private ReadOnly _picker As New DateTimePicker With {.Dock = DockStyle.Right, .Width = 18}
        Private _syncing As Boolean

        Public Sub New()
            Properties = New DateEditProperties(Sub() Properties.Appearance.ApplyTo(Me))
            Controls.Add(_box)
            Controls.Add(_picker)
            AddHandler _picker.DropDown, AddressOf PickerDropDown
            AddHandler _picker.ValueChanged, AddressOf PickerValueChanged
        End Sub

        Public ReadOnly Property Properties As DateEditProperties

        Public Overrides Property Text As String
            Get
                Return _box.Text
            End Get
            Set(value As String)
                _box.Text = value
            End Set
        End Property

        ' The date shown, or Nothing when the box is empty or holds no date.
        Public Property EditValue As Object
            Get
                ' The value is parsed again from the box's text on each read rather than stored as
                ' the suite stores it, so text that does not read as a date gives Nothing.
                If IsDate(_box.Text) Then Return CDate(_box.Text)
                Return Nothing
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then
                    _box.Text = ""
                Else
                    ' Only DisplayFormat is read here; EditFormat, Mask and Buttons are kept but
                    ' never used, whereas the suite applies the edit format and mask while the box
                    ' is being typed in.
                    Dim format As String = Properties.DisplayFormat.FormatString
                    _box.Text = CDate(value).ToString(If(format = "", "d", format))
                End If
            End Set
        End Property

        Private Sub PickerDropDown(sender As Object, e As EventArgs)
            _syncing = True
            If IsDate(_box.Text) Then _picker.Value = CDate(_box.Text)
            _syncing = False
        End Sub

        Private Sub PickerValueChanged(sender As Object, e As EventArgs)
            If Not _syncing Then EditValue = _picker.Value
        End Sub
    End Class

End Namespace
