''' <summary>
''' Holds the text shown for a list box entry together with one attached value: an ID string, an
''' integer or a double, depending on which constructor is used. ToString returns the text, so list
''' controls display it.
''' </summary>
Friend Class ListBoxItemEx
	Friend ItemString As String
	Friend ItemID As String
	Friend ItemData As Integer
	Friend ItemValue As Double

	Friend Sub New(ByRef ItemStringValue As String)
		ItemString = ItemStringValue
	End Sub

	Friend Sub New(ByVal ItemStringValue As String, ByVal ItemIDValue As String)
		ItemString = ItemStringValue
		ItemID = ItemIDValue
	End Sub

	Friend Sub New(ByRef ItemStringValue As String, ByRef ItemDataValue As Integer)
		ItemString = ItemStringValue
		ItemData = ItemDataValue
	End Sub

	Friend Sub New(ByVal ItemStringValue As String, ByVal ItemValueValue As Double)
		ItemString = ItemStringValue
		ItemValue = ItemValueValue
	End Sub

	Public Overrides Function ToString() As String
		Return ItemString
	End Function
End Class
