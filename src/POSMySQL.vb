Namespace POSMySQL.POSControl

	Public Class CDBUtil

		''' <summary>
		''' Opens and returns a connection to the database named by the POSMySQL connection string in Web.config.
		''' </summary>
		Public Function EstablishConnection() As MySql.Data.MySqlClient.MySqlConnection
			Dim objCnn As New MySql.Data.MySqlClient.MySqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("POSMySQL").ConnectionString)
			objCnn.Open()
			Return objCnn
		End Function

	End Class

	''' <summary>
	''' The page only creates it: it calls none of its members.
	''' </summary>
	Public Class FormatClass
	End Class

End Namespace
