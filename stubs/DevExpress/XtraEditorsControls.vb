' Stands in for the commercial control suite's editor helper types (namespace XtraEditors.Controls):
' radio group items, editor buttons and border styles.

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Combo
    End Enum

    ''' <summary>
    ''' The suite's enum has further styles such as NoBorder and Style3D; only these two are kept
    ''' here.
    ''' </summary>
    Public Enum BorderStyles
        [Default]
        Simple
    End Enum

    Public Class EditorButton
        Public Sub New()
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Property Kind As ButtonPredefines
    End Class

    Public Class RadioGroupItem
        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub

        Public Property Value As Object
        Public Property Description As String
    End Class

    Public Class RadioGroupItemCollection
        Inherits Collection(Of RadioGroupItem)

        Private ReadOnly _changed As Action

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public Sub AddRange(items As RadioGroupItem())
            For Each item As RadioGroupItem In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RadioGroupItem)
            MyBase.InsertItem(index, item)
            _changed()
        End Sub
    End Class

End Namespace
