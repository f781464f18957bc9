Namespace BackOfficeSettingSQL

	Public Class BackOfficeSettingSQL

		''' <summary>
		''' The BuzzeBees payment validate code setting of each pay type, or of payTypeID alone when it is not -1.
		''' </summary>
		Public Shared Function ListBuzzeBeePaymentCondition(ByVal dbUtil As POSMySQL.POSControl.CDBUtil, ByVal objCnn As MySql.Data.MySqlClient.MySqlConnection, ByVal payTypeID As Integer) As DataTable
			Dim dt As New DataTable
			Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT TypeID, DisplayName, StartCharacter, ValidLength_Start, ValidLength_End, NumericOnly, IsManualPayment " &
				"FROM paytype WHERE @PayTypeID = -1 OR TypeID = @PayTypeID ORDER BY TypeID", objCnn)
			cmd.Parameters.AddWithValue("@PayTypeID", payTypeID)
			Dim adapter As New MySql.Data.MySqlClient.MySqlDataAdapter(cmd)
			adapter.Fill(dt)
			Return dt
		End Function

	End Class

End Namespace
