' Needs what start.sh starts: the database and the page at http://127.0.0.1:8080/.
Public Class LinkBuzzeBeePaymentConditionTests

	''' <summary>
	''' Deletes and then re-inserts three pay types, so repeated runs start from the same rows. 9901
	''' has no conditions, 9902 has every condition set, and 9903 has zero lengths and markup in its
	''' name. The VALUES are positional, so they follow the table's column order.
	''' </summary>
	Private Shared Sub AddPayTypes()
		Using objCnn = New POSMySQL.POSControl.CDBUtil().EstablishConnection()
			Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("DELETE FROM paytype WHERE TypeID IN (9901, 9902, 9903);" &
				"INSERT INTO paytype VALUES (9901, @Cash, NULL, NULL, NULL, NULL, NULL), (9902, @Card, 'BZ', 8, 12, 1, 1), (9903, @Html, NULL, 0, 0, 0, 0)", objCnn)
			cmd.Parameters.AddWithValue("@Cash", "Cash")
			cmd.Parameters.AddWithValue("@Card", "Card")
			cmd.Parameters.AddWithValue("@Html", "<b>Gift</b>")
			cmd.ExecuteNonQuery()
		End Using
	End Sub

	''' <summary>
	''' Builds the row the page is expected to render. The second cell is left-aligned and the
	''' others are centred, then an Edit link keyed by the first cell. For example, Row("9902", ...)
	''' links to PayTypeID=9902.
	''' </summary>
	Private Shared Function Row(ParamArray cells() As String) As String
		Dim html As String = "<tr>"
		For i As Integer = 0 To cells.Length - 1
			html &= "<td class=""text"" align=""" & If(i = 1, "left", "center") & """>" & cells(i) & "</td>"
		Next
		Return html & "<td class=""text"" align=""center""><a href=""LinkBuzzeBeePaymentCondition_Edit.aspx?PayTypeID=" & cells(0) & """>Edit</a></td></tr>"
	End Function

	<Fact>
	Public Sub PageListsEachPayTypeWithItsConditions()
		AddPayTypes()
		Dim html As String = New System.Net.WebClient().DownloadString("http://127.0.0.1:8080/LinkBuzzeBeePaymentCondition.aspx")

		' Null and zero lengths both appear as "-", and only flags of 1 appear as Yes.
		Assert.Contains(Row("9901", "Cash", "", "-", "-", "No", "No"), html)
		Assert.Contains(Row("9902", "Card", "BZ", "8", "12", "Yes", "Yes"), html)
		' The name must come out HTML-encoded, not as live markup.
		Assert.Contains(Row("9903", "&lt;b&gt;Gift&lt;/b&gt;", "", "-", "-", "No", "No"), html)

		' A data error shows in the error area and not as an empty list.
		Using objCnn = New POSMySQL.POSControl.CDBUtil().EstablishConnection()
			Try
				' Renaming the table makes the page's query fail. Finally renames it back, so
				' later tests still find paytype.
				Call New MySql.Data.MySqlClient.MySqlCommand("RENAME TABLE paytype TO paytype_moved", objCnn).ExecuteNonQuery()
				html = New System.Net.WebClient().DownloadString("http://127.0.0.1:8080/LinkBuzzeBeePaymentCondition.aspx")
			Finally
				Call New MySql.Data.MySqlClient.MySqlCommand("RENAME TABLE paytype_moved TO paytype", objCnn).ExecuteNonQuery()
			End Try
		End Using
		' The error text must name the missing table.
		Assert.Matches("<div id=""dvErrorMsg"">[^<]*paytype[^<]*</div>", html)
	End Sub

	<Fact>
	Public Sub LanguageTextsComeFromTheGivenTranslationOrTheDefault()
		Dim folder As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetRandomFileName())
		System.IO.Directory.CreateDirectory(folder)
		System.IO.File.WriteAllText(System.IO.Path.Combine(folder, "Language09.xml"),
			"<Language><Text TranslationID=""9010"" TextID=""1"" Lang2=""Other"" /><Text TranslationID=""9010"" TextID=""2"" Lang2=""Other ID"" />" &
			"<Text TranslationID=""9011"" TextID=""1"" Lang2=""Header"" /></Language>")

		' Only rows of translation 9011 are kept, so TextID 2, which exists only under 9010, is
		' absent.
		Dim dt As DataTable = POSBackOfficeReport.BackOfficeReport.GetLanguageDataTable(folder, "Language09.xml", "9011", 1)

		Assert.Equal("Header", POSBackOfficeReport.BackOfficeReport.GetLanguageText(dt, 1, "Lang2", "Default"))
		' With no TextID 2 row, the given default "ID" comes back instead of "Other ID".
		Assert.Equal("ID", POSBackOfficeReport.BackOfficeReport.GetLanguageText(dt, 2, "Lang2", "ID"))
	End Sub

	<Fact>
	Public Sub ListBuzzeBeePaymentConditionOfOnePayType()
		AddPayTypes()
		Dim dbUtil As New POSMySQL.POSControl.CDBUtil
		Using objCnn = dbUtil.EstablishConnection()
			Dim dt As DataTable = BackOfficeSettingSQL.BackOfficeSettingSQL.ListBuzzeBeePaymentCondition(dbUtil, objCnn, 9902)

			' 9902 is not -1, so only that one pay type is returned.
			Assert.Equal(1, dt.Rows.Count)
			Assert.Equal("BZ", dt.Rows(0)("StartCharacter"))
			Assert.Equal(12, CInt(dt.Rows(0)("ValidLength_End")))
		End Using
	End Sub

End Class
