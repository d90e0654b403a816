' Stand-in for the VB6 compatibility library's control arrays, which Mono lacks. It holds only
' what CC3redaktor calls: controls registered by index, read back by the default indexer, and the
' events that Form1 handles, raised with the single control as sender.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class ControlArray(Of T As Control)
        Protected ReadOnly Members As New Dictionary(Of Integer, T)

        Default Public ReadOnly Property Item(ByVal Index As Integer) As T
            Get
                Return Members(Index)
            End Get
        End Property
    End Class

    Public Class ComboBoxArray
        Inherits ControlArray(Of ComboBox)

        Public Event Enter As EventHandler
        Public Event Leave As EventHandler
        Public Event SelectedIndexChanged As EventHandler

        Public Sub SetIndex(ByVal Box As ComboBox, ByVal Index As Integer)
            Members(Index) = Box
            AddHandler Box.Enter, Sub(sender, e) RaiseEvent Enter(sender, e)
            AddHandler Box.Leave, Sub(sender, e) RaiseEvent Leave(sender, e)
            AddHandler Box.SelectedIndexChanged, Sub(sender, e) RaiseEvent SelectedIndexChanged(sender, e)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits ControlArray(Of CheckBox)

        Public Event CheckedChanged As EventHandler

        Public Sub SetIndex(ByVal Box As CheckBox, ByVal Index As Integer)
            Members(Index) = Box
            AddHandler Box.CheckedChanged, Sub(sender, e) RaiseEvent CheckedChanged(sender, e)
        End Sub
    End Class

End Namespace
