Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider
Imports BaseClasses.Web.UI.WebControls

Namespace UI
Partial Public Class ShowTrainingCoursePage
	Inherits BaseApplicationPage
	Implements System.Web.SessionState.IRequiresSessionState
#Region "Page Event Handlers"

	Public Sub New()
		' Called from the constructor, before the markup's controls exist, so any hook-up placed
		' in AddSpecialEventHookUps must not read the declared control fields.
		AddSpecialEventHookUps()
	End Sub

	Public Sub AddSpecialEventHookUps()
	End Sub
#End Region

#Region "Control Properties"

	' Get a reference to the Profile Object to access defined profile object properties
	Protected ReadOnly Property [Profile]() As System.Web.Profile.DefaultProfile
		Get
			' Assigning to the property's own name sets the Get's return value rather than
			' recursing; the cast is redone on every read.
			[Profile] = CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
		End Get
	End Property

	' Get a reference to the application object for application defined properties
	Protected ReadOnly Property [ApplicationInstance]() As ValvaTo.[Global]
		Get
			[ApplicationInstance] = CType(Me.Context.ApplicationInstance, ValvaTo.[Global])
		End Get
	End Property
#End Region

End Class
End Namespace
