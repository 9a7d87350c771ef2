''' <summary>
''' Button whose content padding is set to -1, -2, -1, -2 after designer setup.
''' </summary>
Public NotInheritable Class PaddedButton

	Public Sub New()
		MyBase.New()

		InitializeComponent()

		Me.StateCommon.Content.Padding = New Padding(-1, -2, -1, -2)
	End Sub

End Class
