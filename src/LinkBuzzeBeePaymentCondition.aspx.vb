' Builds a read-only settings page that lists BuzzeBees payment validation conditions as an HTML
' table, with an edit link on each row. Page_Load opens a MySQL connection and loads the
' translation rows. On the first request it also sets the label captions, clears both message
' areas and builds the table. Page_Unload closes the connection. The connection and the language
' table are page fields shared by these steps, so SetLanguageDataTable must run before the caption
' and table code reads dtLangData.
Imports System.Configuration
Imports MySql.Data.MySqlClient
Imports BackOfficeSettingSQL.BackOfficeSettingSQL
Imports POSMySQL.POSControl
Imports POSBackOfficeReport.BackOfficeReport


Partial Public Class LinkOtherSystem_LinkToCondition
	Inherits System.Web.UI.Page
	Implements System.Web.SessionState.IRequiresSessionState

	Dim dbUtil As New POSMySQL.POSControl.CDBUtil
	Dim objCnn As New MySql.Data.MySqlClient.MySqlConnection
	Dim staffID As Integer = 1

	Dim dtLangData As DataTable
	''' <summary>
	''' Captions are read from this fixed column whatever Session("LangID") holds.
	''' </summary>
	Dim strLangColumnName As String = "Lang2" ' This is the column to refer to language.xml (column order)
	Dim FormatObject As New POSMySQL.POSControl.FormatClass


	Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		' The body runs only when the authentication and session test passes or the ForTestData
		' app setting is "1". Otherwise the controls keep their markup defaults.
		If (CInt(User.Identity.IsAuthenticated) <= 0 And Session("LinkToBuzzeBeeSetting")) Or ConfigurationManager.AppSettings("ForTestData") = "1" Then
			Try

				objCnn = dbUtil.EstablishConnection()

				SetLanguageDataTable()

				If Not Page.IsPostBack Then

					SetTextInLabel()

					dvUpdateText.InnerHtml = ""
					dvErrorMsg.InnerHtml = ""

					LoadBuzzeBeePaymentCondition()
				End If

			Catch ex As Exception
				' The message is HTML-encoded so it shows as text inside InnerHtml.
				dvErrorMsg.InnerHtml = Server.HtmlEncode(ex.Message)
			End Try

		End If
	End Sub

	Protected Sub Page_Unload(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Unload
		' Releases the connection opened in Page_Load at the end of every request.
		objCnn.Close()
	End Sub

	Private Sub SetLanguageDataTable()
		Dim rootPath As String = Request.PhysicalApplicationPath
		Dim LangXMLFileName As String = "Language09.xml"
		Dim TranslationID As Integer = 9011
		Dim strSessionLanguageName As String

		' A missing language id defaults to 1, which gives "lang1".
		If Session("LangID") Is Nothing Then
			Session("LangID") = 1
		End If
		strSessionLanguageName = "lang" + Session("LangID").ToString 'according to language.xml's column name.


		'************************* Read Translate language from XML then insert into Table *************************
		dtLangData = POSBackOfficeReport.BackOfficeReport.GetLanguageDataTable(rootPath, LangXMLFileName, CStr(TranslationID), 1)

	End Sub

	Private Sub SetTextInLabel()

		' Each caption is looked up by its row number in the translation set loaded above.
		lblHeader.Text = GetLanguageText(dtLangData, 1, strLangColumnName, "BuzzeBees Payment Validate Code Setting")
		lblPayTypeID.Text = GetLanguageText(dtLangData, 2, strLangColumnName, "ID")
		lblPaymentName.Text = GetLanguageText(dtLangData, 3, strLangColumnName, "Payment Name")
		lblStartCharacter.Text = GetLanguageText(dtLangData, 4, strLangColumnName, "Start With Text")
		lblValidLen_Start.Text = GetLanguageText(dtLangData, 5, strLangColumnName, "Valid Length Start")
		lblValidLen_End.Text = GetLanguageText(dtLangData, 6, strLangColumnName, "Valid Length End")
		lblEdit.Text = GetLanguageText(dtLangData, 7, strLangColumnName, "Edit")
		lblGoBack.Text = GetLanguageText(dtLangData, 8, strLangColumnName, "Back to Config Setting")
		lblIsManualPayment.Text = GetLanguageText(dtLangData, 16, strLangColumnName, "Is Manual")
		lblNumericOnly.Text = GetLanguageText(dtLangData, 17, strLangColumnName, "Numeric Only")
	End Sub

	Private Sub LoadBuzzeBeePaymentCondition()
		Dim dt As DataTable
		Dim strAppend As String
		Dim strText As String
		Dim i As Integer
		Dim sb As New System.Text.StringBuilder()


		' Each returned row becomes one table row. No rows leaves the table empty.
		dt = ListBuzzeBeePaymentCondition(dbUtil, objCnn, -1)

		For i = 0 To dt.Rows.Count - 1
			' DBNull values are replaced first so the = 0 tests and CStr below never see a null. A
			' null length then shows as "-" and a null flag shows as "No".
			If IsDBNull(dt.Rows(i)("StartCharacter")) Then
				dt.Rows(i)("StartCharacter") = ""
			End If

			If IsDBNull(dt.Rows(i)("ValidLength_Start")) Then
				dt.Rows(i)("ValidLength_Start") = 0
			End If

			If IsDBNull(dt.Rows(i)("ValidLength_End")) Then
				dt.Rows(i)("ValidLength_End") = 0
			End If

			If IsDBNull(dt.Rows(i)("NumericOnly")) Then
				dt.Rows(i)("NumericOnly") = 0
			End If

			If IsDBNull(dt.Rows(i)("IsManualPayment")) Then
				dt.Rows(i)("IsManualPayment") = 0
			End If

			sb.Append("<tr>")
			strAppend = "<td class=""text"" align=""center"">" & Server.HtmlEncode(Convert.ToString(dt.Rows(i)("TypeID"))) & "</td>"
			sb.Append(strAppend)

			strAppend = "<td class=""text"" align=""left"">" & Server.HtmlEncode(Convert.ToString(dt.Rows(i)("DisplayName"))) & "</td>"
			sb.Append(strAppend)

			strAppend = "<td class=""text"" align=""center"">" & Server.HtmlEncode(Convert.ToString(dt.Rows(i)("StartCharacter"))) & "</td>"
			sb.Append(strAppend)

			' A length of 0 shows as "-". For example, ValidLength_Start 6 shows "6".
			If dt.Rows(i)("ValidLength_Start") = 0 Then
				strText = "-"
			Else
				strText = CStr(dt.Rows(i)("ValidLength_Start"))
			End If
			strAppend = "<td class=""text"" align=""center"">" & strText & "</td>"
			sb.Append(strAppend)

			If dt.Rows(i)("ValidLength_End") = 0 Then
				strText = "-"
			Else
				strText = CStr(dt.Rows(i)("ValidLength_End"))
			End If
			strAppend = "<td class=""text"" align=""center"">" & strText & "</td>"
			sb.Append(strAppend)

			' Any nonzero value shows "Yes", so 1 and 2 both read "Yes".
			If dt.Rows(i)("NumericOnly") = 0 Then
				strText = "No"
			Else
				strText = "Yes"
			End If
			strAppend = "<td class=""text"" align=""center"">" & strText & "</td>"
			sb.Append(strAppend)

			If dt.Rows(i)("IsManualPayment") = 0 Then
				strText = "No"
			Else
				strText = "Yes"
			End If
			strAppend = "<td class=""text"" align=""center"">" & strText & "</td>"
			sb.Append(strAppend)


			' TypeID is URL-encoded for the query string and then HTML-encoded for the attribute.
			' For example, TypeID 3 links to LinkBuzzeBeePaymentCondition_Edit.aspx?PayTypeID=3.
			strAppend = "<td class=""text"" align=""center""><a href=""LinkBuzzeBeePaymentCondition_Edit.aspx?PayTypeID=" & Server.HtmlEncode(Server.UrlEncode(Convert.ToString(dt.Rows(i)("TypeID")))) & """>" & GetLanguageText(dtLangData, 7, strLangColumnName, "Edit") & "</a></td>"
			sb.Append(strAppend)


			sb.Append("</tr>")


		Next

		' The whole row markup replaces the container's content in one assignment.
		dvPaymentCondition.InnerHtml = sb.ToString

	End Sub

End Class
