Namespace UI
	''' <summary>
	''' Declares no members; SignIn_Control implements it only to carry this type.
	''' </summary>
	Public Interface ISignIn_Control

	End Interface
End Namespace
