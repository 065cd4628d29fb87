' Stand-in for Syncfusion (shared helper of this stub, no Syncfusion counterpart): a list that tells
' its owner when it changes, used by the tree, column, summary and grouping collections below.
Namespace Syncfusion

    Public Class NotifyList(Of T)
        Inherits Collection(Of T)

        Friend Changed As Action

        Public Sub AddRange(ByVal items As IEnumerable(Of T))
            For Each item As T In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            Attach(item)
            Notify()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As T)
            Detach(Me(index))
            MyBase.SetItem(index, item)
            Attach(item)
            Notify()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Detach(Me(index))
            MyBase.RemoveItem(index)
            Notify()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each item As T In Me
                Detach(item)
            Next
            MyBase.ClearItems()
            Notify()
        End Sub

        ''' <summary>Called for each item that enters the list.</summary>
        Protected Overridable Sub Attach(ByVal item As T)
        End Sub

        ''' <summary>Called for each item that leaves the list.</summary>
        Protected Overridable Sub Detach(ByVal item As T)
        End Sub

        Protected Sub Notify()
            If Changed IsNot Nothing Then Changed()
        End Sub
    End Class

End Namespace
