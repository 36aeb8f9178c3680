' Stands in for the commercial control suite's appearance and format helpers (namespace Utils).

Namespace DevExpress.Utils

    Public Enum FormatType
        None
        DateTime
    End Enum

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

    ' Font and back color that reach the owner's control once their Use flag is set.
    Public Class AppearanceObject
        Private _font As Font
        Private _backColor As Color
        Private ReadOnly _changed As Action

        Friend Sub New(changed As Action)
            _changed = changed
            Options = New AppearanceOptions(Me)
        End Sub

        Public ReadOnly Property Options As AppearanceOptions

        ''' <summary>
        ''' Assigning Font or BackColor leaves the Options flags alone, so nothing shows until
        ''' UseFont or UseBackColor is set too; the suite turns the matching flag on by itself.
        ''' </summary>
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                Changed()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                Changed()
            End Set
        End Property

        Friend Sub Changed()
            If _changed IsNot Nothing Then _changed()
        End Sub

        Friend Sub ApplyTo(ctl As Control)
            If Options.UseFont AndAlso _font IsNot Nothing Then ctl.Font = _font
            If Options.UseBackColor Then ctl.BackColor = _backColor
        End Sub
    End Class

    Public Class AppearanceOptions
        Private ReadOnly _owner As AppearanceObject
        Private _useFont As Boolean
        Private _useBackColor As Boolean

        Friend Sub New(owner As AppearanceObject)
            _owner = owner
        End Sub

        Public Property UseFont As Boolean
            Get
                Return _useFont
            End Get
            Set(value As Boolean)
                _useFont = value
                _owner.Changed()
            End Set
        End Property

        Public Property UseBackColor As Boolean
            Get
                Return _useBackColor
            End Get
            Set(value As Boolean)
                _useBackColor = value
                _owner.Changed()
            End Set
        End Property
    End Class

End Namespace
