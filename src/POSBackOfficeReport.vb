Namespace POSBackOfficeReport

	Public Class BackOfficeReport

		''' <summary>
		''' Reads xmlFileName under rootPath and returns its Text rows of translationID.
		''' </summary>
		Public Shared Function GetLanguageDataTable(ByVal rootPath As String, ByVal xmlFileName As String, ByVal translationID As String, ByVal langID As Integer) As DataTable
			Dim ds As New DataSet
			ds.ReadXml(System.IO.Path.Combine(rootPath, xmlFileName))
			Dim dt As DataTable = ds.Tables("Text").Clone()
			For Each row As DataRow In ds.Tables("Text").Rows
				If Convert.ToString(row("TranslationID")) = translationID Then
					dt.ImportRow(row)
				End If
			Next
			Return dt
		End Function

		''' <summary>
		''' The text of textID in the column columnName, or defaultText where there is none.
		''' </summary>
		Public Shared Function GetLanguageText(ByVal dtLangData As DataTable, ByVal textID As Integer, ByVal columnName As String, ByVal defaultText As String) As String
			If dtLangData.Columns.Contains(columnName) Then
				For Each row As DataRow In dtLangData.Rows
					If Convert.ToString(row("TextID")) = CStr(textID) AndAlso Convert.ToString(row(columnName)) <> "" Then
						Return Convert.ToString(row(columnName))
					End If
				Next
			End If
			Return defaultText
		End Function

	End Class

End Namespace
