' Four IComparer classes order ListViewItem rows by one column each: the item text, the second and
' third subitems as uppercased strings, and the fourth subitem as a number. Each cast throws if an
' argument is not a ListViewItem. Equal keys return 0, so the caller's sort decides the order of
' ties.
Imports System.Collections
Class TridKombinace
   Implements IComparer

   Function Compare(ByVal o1 As Object, ByVal o2 As Object) As Integer Implements System.Collections.IComparer.Compare
      Dim Prvek As ListViewItem = CType(o1, ListViewItem)
      Dim PorovnavanyPrvek As ListViewItem = CType(o2, ListViewItem)

      ' Uppercasing both sides makes "abc" and "ABC" equal, and "abc" against "ABD" returns -1.
      If Prvek.Text.ToUpper() > PorovnavanyPrvek.Text.ToUpper() Then Return 1
      If Prvek.Text.ToUpper() < PorovnavanyPrvek.Text.ToUpper() Then Return -1
      Return 0
   End Function
End Class

Class TridRazeni
   Implements IComparer
   Function Compare(ByVal o1 As Object, ByVal o2 As Object) As Integer Implements System.Collections.IComparer.Compare
      Dim Prvek As ListViewItem = CType(o1, ListViewItem)
      Dim PorovnavanyPrvek As ListViewItem = CType(o2, ListViewItem)

      ' Every row needs at least two subitems, or the index throws.
      If Prvek.SubItems(1).Text.ToUpper() > PorovnavanyPrvek.SubItems(1).Text.ToUpper() Then Return 1
      If Prvek.SubItems(1).Text.ToUpper() < PorovnavanyPrvek.SubItems(1).Text.ToUpper() Then Return -1
      Return 0
   End Function
End Class

Class TridSkutecnost
   Implements IComparer
   Function Compare(ByVal o1 As Object, ByVal o2 As Object) As Integer Implements System.Collections.IComparer.Compare
      Dim Prvek As ListViewItem = CType(o1, ListViewItem)
      Dim PorovnavanyPrvek As ListViewItem = CType(o2, ListViewItem)

      ' Every row needs at least three subitems.
      If Prvek.SubItems(2).Text.ToUpper() > PorovnavanyPrvek.SubItems(2).Text.ToUpper() Then Return 1
      If Prvek.SubItems(2).Text.ToUpper() < PorovnavanyPrvek.SubItems(2).Text.ToUpper() Then Return -1
      Return 0
   End Function
End Class

Class TridOdchylku
   Implements IComparer
   Function Compare(ByVal o1 As Object, ByVal o2 As Object) As Integer Implements System.Collections.IComparer.Compare
      Dim Prvek As ListViewItem = CType(o1, ListViewItem)
      Dim PorovnavanyPrvek As ListViewItem = CType(o2, ListViewItem)

      ' Index 3 is the fourth column, the deviation ("5 %"), so every row needs at least four
      ' subitems. Rows are ordered by its value, smallest first.
      Return CDbl(Prvek.SubItems(3).Text.TrimEnd("%"c)).CompareTo(CDbl(PorovnavanyPrvek.SubItems(3).Text.TrimEnd("%"c)))
   End Function
End Class
