Imports System
Imports System.ComponentModel
Imports System.Web
Imports System.Web.SessionState
Imports BaseClasses
Imports BaseClasses.Utils

Public Class [Global]
	Inherits BaseClasses.[Global]

	''' <summary>
	''' ASP.NET may create several HttpApplication instances, so this constructor and
	''' InitializeComponent run once per instance, not once per application.
	''' </summary>
	Public Sub New()
		MyBase.New
		InitializeComponent
	End Sub
	
	'Required by the ASP.NET Web Form Designer
	Private components As IContainer
	
	'NOTE: The following procedure is required by the ASP.NET Web Form Designer
	'It can be modified using the ASP.NET Web Form Designer.  
	'Do not modify it using the code editor.
	Private Sub InitializeComponent
		components = New System.ComponentModel.Container
	End Sub
End Class
