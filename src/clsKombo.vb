''' <summary>
''' An item that naplnKombo adds to a ComboBox: the list shows its text, and nastavHodnotuKombo
''' reads its Value.
''' </summary>
Public Class clsKombo
    Public Value As Object
    Dim text As String

    Sub New(ByVal value As Object, ByVal text As String)
        Me.Value = value
        Me.text = text
    End Sub

    Public Overrides Function ToString() As String
        Return text
    End Function
End Class
