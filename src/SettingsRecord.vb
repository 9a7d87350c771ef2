''' <summary>
''' Cached copy of the first row of SettingsTable. Each setter writes one column through DataAccess
''' and changes the cached field only if the write reports success.
''' </summary>
Public NotInheritable Class SettingsRecord

#Region "Private Members"

	Private mstrEbayUrlName As String

	Private mstrEbayTextTitle As String
	Private mstrEbayTextMedium As String
	Private mstrEbayTextBlocks As String
	Private mstrEbayTextFineFinal As String

	Private mstrEbayFeedbackHeader As String
	Private mstrEbayFeedbackContent As String

	Private mstrEbayReturnsHeader As String
	Private mstrEbayReturnsContent As String

	Private mstrEbayPaymentHeader As String
	Private mstrEbayPaymentContent As String

	Private mstrEbayShippingHeader As String

#End Region

#Region "Constructor"

	Public Sub New()
		' SettingsTable must already hold at least one row. Column 0 is not read, so the fields
		' map to columns 1 through 12, and a null cell becomes an empty string.
		Dim row As DataRow = SettingsTable.Rows(0)
		mstrEbayUrlName = row.Item(1).ToString
		mstrEbayTextTitle = row.Item(2).ToString
		mstrEbayTextMedium = row.Item(3).ToString
		mstrEbayTextBlocks = row.Item(4).ToString
		mstrEbayTextFineFinal = row.Item(5).ToString
		mstrEbayFeedbackHeader = row.Item(6).ToString
		mstrEbayFeedbackContent = row.Item(7).ToString
		mstrEbayReturnsHeader = row.Item(8).ToString
		mstrEbayReturnsContent = row.Item(9).ToString
		mstrEbayPaymentHeader = row.Item(10).ToString
		mstrEbayPaymentContent = row.Item(11).ToString
		mstrEbayShippingHeader = row.Item(12).ToString
	End Sub

#End Region

#Region "Private Subs"

	''' <summary>
	''' columnId must be the column the field was read from in the constructor, and record 1 is
	''' always the target. A value equal to the cached one causes no write. When the update fails,
	''' the field keeps its old value.
	''' </summary>
	Private Sub updateInfo(ByVal columnId As Byte, ByRef propertyInfo As String, ByVal value As String)
		If propertyInfo <> value Then
			If DataAccess.UpdateRecord(1, columnId, value, AppDirectory & StringResources.ResolveString(1783983761), StringResources.ResolveString(1783983749)) Then
				propertyInfo = value
			End If
		End If
	End Sub

#End Region

#Region "Accessors"

	''' <summary>
	''' Accessor pair N reads and writes column N, so renumbering a pair moves it to a different
	''' column.
	''' </summary>
	Public Function GetValue1() As String
		Return mstrEbayUrlName
	End Function

	Public Sub SetValue1(ByVal value As String)
		updateInfo(1, mstrEbayUrlName, value)
	End Sub

	Public Function GetValue2() As String
		Return mstrEbayTextTitle
	End Function

	Public Sub SetValue2(ByVal value As String)
		updateInfo(2, mstrEbayTextTitle, value)
	End Sub

	Public Function GetValue3() As String
		Return mstrEbayTextMedium
	End Function

	Public Sub SetValue3(ByVal value As String)
		updateInfo(3, mstrEbayTextMedium, value)
	End Sub

	Public Function GetValue4() As String
		Return mstrEbayTextBlocks
	End Function

	Public Sub SetValue4(ByVal value As String)
		updateInfo(4, mstrEbayTextBlocks, value)
	End Sub

	Public Function GetValue5() As String
		Return mstrEbayTextFineFinal
	End Function

	Public Sub SetValue5(ByVal value As String)
		updateInfo(5, mstrEbayTextFineFinal, value)
	End Sub

	Public Function GetValue6() As String
		Return mstrEbayFeedbackHeader
	End Function

	Public Sub SetValue6(ByVal value As String)
		updateInfo(6, mstrEbayFeedbackHeader, value)
	End Sub

	Public Function GetValue7() As String
		Return mstrEbayFeedbackContent
	End Function

	Public Sub SetValue7(ByVal value As String)
		updateInfo(7, mstrEbayFeedbackContent, value)
	End Sub

	Public Function GetValue8() As String
		Return mstrEbayReturnsHeader
	End Function

	Public Sub SetValue8(ByVal value As String)
		updateInfo(8, mstrEbayReturnsHeader, value)
	End Sub

	Public Function GetValue9() As String
		Return mstrEbayReturnsContent
	End Function

	Public Sub SetValue9(ByVal value As String)
		updateInfo(9, mstrEbayReturnsContent, value)
	End Sub

	Public Function GetValue10() As String
		Return mstrEbayPaymentHeader
	End Function

	Public Sub SetValue10(ByVal value As String)
		updateInfo(10, mstrEbayPaymentHeader, value)
	End Sub

	Public Function GetValue11() As String
		Return mstrEbayPaymentContent
	End Function

	Public Sub SetValue11(ByVal value As String)
		updateInfo(11, mstrEbayPaymentContent, value)
	End Sub

	Public Function GetValue12() As String
		Return mstrEbayShippingHeader
	End Function

	Public Sub SetValue12(ByVal value As String)
		updateInfo(12, mstrEbayShippingHeader, value)
	End Sub

	''' <summary>
	''' Turns a help box off through its setter. Column 12 holds the HTML Tidy help option and
	''' column 11 the marquee help option; each shows while it keeps its first-start value.
	''' </summary>
	Public Sub DisableOption(ByVal optionName As String)
		Select Case optionName
			Case "HTMLTidyHelpDisplay"
				SetValue12("0")
			Case "marqueehelp"
				SetValue11("0")
		End Select
	End Sub

#End Region

End Class
