''' <summary>
''' Item for combo, list and checked list boxes: Valor is the record code (ItemData in VB6) and
''' Descricao the text the box shows. GetItemDataCbox and GetItemStringCbox read them back.
''' </summary>
Public Class MeuItemData

    Public Valor As Integer
    Public Descricao As String

    Public Sub New(ByVal Valor As Integer, ByVal Descricao As String)
        Me.Valor = Valor
        Me.Descricao = Descricao
    End Sub

    ' The box calls ToString to show the item, and its Text is this description too.
    Public Overrides Function ToString() As String
        Return Descricao
    End Function

End Class
