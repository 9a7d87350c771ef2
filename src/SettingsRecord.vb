''' <summary>
''' Cached copy of the first row of SettingsTable. Each setter writes one column through DataAccess
''' and changes the cached field only if the write reports success.
''' </summary>
Public NotInheritable Class SettingsRecord

#Region "Private Members"

	Private mstrMemberId As String

	Private mstrSkin As String
	Private mstrWindowState As String
	Private mstrWindowLeft As String
	Private mstrWindowTop As String

	Private mstrWindowWidth As String
	Private mstrWindowHeight As String

	Private mstrMyImagesEnabled As String
	Private mstrMyImagesUrl As String

	Private mstrValue10 As String
	Private mstrMarqueeHelpOption As String

	Private mstrTidyHelpOption As String

#End Region

#Region "Constructor"

	Public Sub New()
		' SettingsTable must already hold at least one row. Column 0 is not read, so the fields
		' map to columns 1 through 12, and a null cell becomes an empty string.
		Dim row As DataRow = SettingsTable.Rows(0)
		mstrMemberId = row.Item(1).ToString
		mstrSkin = row.Item(2).ToString
		mstrWindowState = row.Item(3).ToString
		mstrWindowLeft = row.Item(4).ToString
		mstrWindowTop = row.Item(5).ToString
		mstrWindowWidth = row.Item(6).ToString
		mstrWindowHeight = row.Item(7).ToString
		mstrMyImagesEnabled = row.Item(8).ToString
		mstrMyImagesUrl = row.Item(9).ToString
		mstrValue10 = row.Item(10).ToString
		mstrMarqueeHelpOption = row.Item(11).ToString
		mstrTidyHelpOption = row.Item(12).ToString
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
	''' Each pair reads and writes the column that the constructor reads its field from. Column 10
	''' has no caller, so its pair is named by its number.
	''' </summary>
	Public Function GetMemberId() As String
		Return mstrMemberId
	End Function

	Public Sub SetMemberId(ByVal value As String)
		updateInfo(1, mstrMemberId, value)
	End Sub

	Public Function GetSkin() As String
		Return mstrSkin
	End Function

	Public Sub SetSkin(ByVal value As String)
		updateInfo(2, mstrSkin, value)
	End Sub

	Public Function GetWindowState() As String
		Return mstrWindowState
	End Function

	Public Sub SetWindowState(ByVal value As String)
		updateInfo(3, mstrWindowState, value)
	End Sub

	Public Function GetWindowLeft() As String
		Return mstrWindowLeft
	End Function

	Public Sub SetWindowLeft(ByVal value As String)
		updateInfo(4, mstrWindowLeft, value)
	End Sub

	Public Function GetWindowTop() As String
		Return mstrWindowTop
	End Function

	Public Sub SetWindowTop(ByVal value As String)
		updateInfo(5, mstrWindowTop, value)
	End Sub

	Public Function GetWindowWidth() As String
		Return mstrWindowWidth
	End Function

	Public Sub SetWindowWidth(ByVal value As String)
		updateInfo(6, mstrWindowWidth, value)
	End Sub

	Public Function GetWindowHeight() As String
		Return mstrWindowHeight
	End Function

	Public Sub SetWindowHeight(ByVal value As String)
		updateInfo(7, mstrWindowHeight, value)
	End Sub

	Public Function GetMyImagesEnabled() As String
		Return mstrMyImagesEnabled
	End Function

	Public Sub SetMyImagesEnabled(ByVal value As String)
		updateInfo(8, mstrMyImagesEnabled, value)
	End Sub

	Public Function GetMyImagesUrl() As String
		Return mstrMyImagesUrl
	End Function

	Public Sub SetMyImagesUrl(ByVal value As String)
		updateInfo(9, mstrMyImagesUrl, value)
	End Sub

	Public Function GetValue10() As String
		Return mstrValue10
	End Function

	Public Sub SetValue10(ByVal value As String)
		updateInfo(10, mstrValue10, value)
	End Sub

	Public Function GetMarqueeHelpOption() As String
		Return mstrMarqueeHelpOption
	End Function

	Public Sub SetMarqueeHelpOption(ByVal value As String)
		updateInfo(11, mstrMarqueeHelpOption, value)
	End Sub

	Public Function GetTidyHelpOption() As String
		Return mstrTidyHelpOption
	End Function

	Public Sub SetTidyHelpOption(ByVal value As String)
		updateInfo(12, mstrTidyHelpOption, value)
	End Sub

	''' <summary>
	''' Turns a help box off through its setter. Column 12 holds the HTML Tidy help option and
	''' column 11 the marquee help option; each shows while it keeps its first-start value.
	''' </summary>
	Public Sub DisableOption(ByVal optionName As String)
		Select Case optionName
			Case "HTMLTidyHelpDisplay"
				SetTidyHelpOption("0")
			Case "marqueehelp"
				SetMarqueeHelpOption("0")
		End Select
	End Sub

#End Region

End Class
