' Stands in for Microsoft.VisualBasic.Compatibility.VB6.GetItemString of the VB6 compatibility
' library: the text of the item at an index of a ListBox or ComboBox.
Public Module VB6
    Public Function GetItemString(ByVal LB As ListControl, ByVal ItemIndex As Integer) As String
        Return LB.GetItemText(CObj(LB).Items(ItemIndex))
    End Function
End Module
