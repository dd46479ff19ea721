''' <summary>
''' The sort object that frmExport hands to IManDocuments.Sort: documents in ascending Number order,
''' so the item at Count holds the highest number.
''' </summary>
Friend Class clsDocNumSort
	Implements Com.Interwoven.WorkSite.iManage.IManObjectSort

	Public Function Less(ByVal obj1 As Object, ByVal obj2 As Object) As Boolean Implements Com.Interwoven.WorkSite.iManage.IManObjectSort.Less
		Return obj1.Number < obj2.Number
	End Function
End Class
