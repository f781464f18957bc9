Namespace ASP

	''' <summary>
	''' The application class, registered by Global.asax; the page's ApplicationInstance is of this type.
	''' </summary>
	Public Class GlobalParam
		Inherits System.Web.HttpApplication
	End Class

End Namespace
