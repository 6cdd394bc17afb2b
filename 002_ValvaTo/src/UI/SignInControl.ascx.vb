Option Strict On

Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel

Imports BaseClasses
Imports BaseClasses.Utils
Imports BaseClasses.Web
Imports BaseClasses.Web.UI.WebControls
Imports BaseClasses.Data
Imports BaseClasses.Configuration

Namespace UI

Public Class SignIn_Control
		Inherits ValvaTo.UI.BaseApplicationUserControl
		Implements BaseClasses.IEventConsumer, ISignIn_Control

		' Customer logins should only use this error message....
    '   a good reason why is at http://www.webappsec.org/projects/threat/classes/information_leakage.shtml
    '   ___DO NOT CHANGE THIS CONSTANT___
    Protected Const ERR_INVALID_LOGIN_INFO As String = "Invalid login information.<br>Please enter a valid user name and password."

    ' If the system is not setup properly, then the more explicit error message will be displayed....
    Protected Const ERR_INTERNAL_ERROR As String = "Login failed due to an internal error."

    ' Error code sent by Sql Server's stored procedure 
    ' in the event the user isn't allowed to sign in anymore.
    Const INVALID_USER_INFO As Integer = &H80004005

    ' If you want to change the redirect back behavior you can either modify the implementation below
    ' or subscribe to the LoginSucceeded event.

#Region "Controls"

    Protected LoginMsg As BaseClasses.Web.UI.WebControls.Label

    Protected UserName As BaseClasses.Web.UI.WebControls.TextBox

    Protected RequiredFieldValidator1 As System.Web.UI.WebControls.RequiredFieldValidator

    Protected Password As BaseClasses.Web.UI.WebControls.TextBox

    Protected RequiredFieldValidator2 As System.Web.UI.WebControls.RequiredFieldValidator

#End Region

#Region "Public Events"

    Public Delegate Sub LoginFailedHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Delegate Sub LoginSucceededHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Event LoginSucceeded As LoginSucceededHandler

    Public Event LoginFailed As LoginFailedHandler


#End Region

#Region "Public Properties"

    Private _successURL As String
    Public Property SuccessURL() As String
        Get
            Return _successURL
        End Get
        Set(ByVal value As String)
            _successURL = value
        End Set
    End Property

    Private _successURLParm As String
    Public Property SuccessURLParam() As String
        Get
            Return _successURLParm
        End Get
        Set(ByVal value As String)
            _successURLParm = value
        End Set
    End Property

#End Region


#Region "ApplicationEvent handling"

    Public Overridable Sub OnApplicationEvent(ByVal args As ApplicationEventArgs) Implements BaseClasses.IEventConsumer.OnApplicationEvent

        Select Case args.EventType
            Case ApplicationEventArgs.EventTypes.Click
            Case ApplicationEventArgs.EventTypes.Reset
                ' Reset all inputs on this control's tree.
                Reset()
            Case ApplicationEventArgs.EventTypes.Custom
                Select Case StringUtils.InvariantUCase(args.CustomEventName)
                   ' As event comes in from different container 
                   ' the customEventName differentiates it.....
                    Case "LOGIN" ' this event may be raised when they click a Login button

                        ' don't redirect if we have already been given a redirect url from the app event.
                        ' (cases where this exists are when the control is embedded in a dialog.  Redirecting craziness to the host page at that time is bad.)
                        If (Not args.RedirectUrl Is Nothing AndAlso args.RedirectUrl <> "") Then
                            Login(False)
                        Else
                            Login(True)
                        End If

                End Select

            Case Else
        End Select

    End Sub

#End Region


#Region "View State handling"  ' sucessURL and urlParam serialization

    Protected Overrides Sub LoadViewState(ByVal savedState As Object)
        MyBase.LoadViewState(savedState)
        SuccessURL = CType(ViewState("SuccessURL"), String)
        SuccessURLParam = CType(ViewState("SuccessURLParam"), String)
    End Sub

    Protected Overrides Function SaveViewState() As Object
        ViewState("SuccessURL") = SuccessURL
        ViewState("SuccessURLParam") = SuccessURLParam
        Return MyBase.SaveViewState()
    End Function

#End Region

#Region "Data binding"
    Protected Overrides Sub OnDataBinding(ByVal e As System.EventArgs)
        MyBase.OnDataBinding(e)

        Dim msg As String = Request.QueryString("Message")
        Me.UserName.Text = Request.QueryString("UserName")

        If (Not SuccessURLParam Is Nothing) Then
            If (SuccessURLParam.Trim.Length > 0) Then
                SuccessURL = Request.QueryString(SuccessURLParam.Trim)
                If (Not SuccessURL Is Nothing) Then
                    SuccessURL = SuccessURL.Trim
                End If
            End If
        End If

        If msg <> "" Then
            Me.LoginMsg.Text = Server.HtmlEncode(msg).Replace("&lt;br&gt;", "<br>")
        Else
            If SuccessURL <> "" Then
                Me.LoginMsg.Text = "You do not have a valid session.<br> Please sign in to continue."
            Else
                Me.LoginMsg.Text = "Enter your user name and password to sign in."
            End If
        End If
    End Sub
#End Region

#Region "Login, activation and other functions"


    Protected Overridable Sub Login(ByVal bRedirectOnSuccess As Boolean)

        Dim loginName As String = Me.UserName.Text
        Dim loginPassword As String = Me.Password.Text
        Dim errMessage As String = ""

        ' let's make sure the login looks reasonable
        ' else for really bad logins don't even hit the database....
        If (loginName = "" OrElse loginPassword = "") Then
            ' we keep it simple....
            ProcessLoginFailed(ERR_INVALID_LOGIN_INFO, loginName)
        End If

        Dim remoteAddress As String = Me.Request.ServerVariables("REMOTE_ADDR") & " (" & "HTML" & ")"
        ' can't send the remote address to the stored procedure
        ' id if we wanted to send that info need to use the UserProfileEntry selects and not the Proc 
        ' at this time we have a proc so we cannot send.... 

        Dim bSuccess As Boolean = False

        ' if user has non-activated account then the stored procedure will fail and
        ' we will generically tell them is in valid account information.  So there is
        ' no explicit tip off that an account does exist but is not yet activated.
  
    Try
      bSuccess = Me.SystemUtils.SetLoginInfo(loginName, loginPassword, errMessage) 

      Catch exp As System.Threading.ThreadAbortException
        ' Ignore these
        Throw

      Catch 
                ProcessLoginFailed(ERR_INTERNAL_ERROR, "")
      End Try

            If (bSuccess) Then
                ' Raise custom event that user can subscribe to if they want to run 
                ' custom code.
                RaiseEvent LoginSucceeded(Me, New EventArgs())

                If bRedirectOnSuccess Then
                    RedirectOnSuccess()
                End If
            Else
                If (Not errMessage Is Nothing AndAlso errMessage <> "") Then
                    ProcessLoginFailed(errMessage, loginName)
                Else
                    ProcessLoginFailed(ERR_INVALID_LOGIN_INFO, loginName)
                End If
            End If
        End Sub

    Protected Overridable Sub RedirectOnSuccess()

        If Not (SuccessURL Is Nothing) AndAlso SuccessURL.Trim().Length > 0 AndAlso IsLocalUrl(SuccessURL) Then
            Response.Redirect(SuccessURL)
        Else
            CType(Page, BaseClasses.Web.UI.BasePage).RedirectBack(True)
        End If
    End Sub

    Private Function IsLocalUrl(ByVal url As String) As Boolean
        Dim candidate As String = url.Trim()
        Dim target As Uri = Nothing
        If Not Uri.TryCreate(candidate, UriKind.RelativeOrAbsolute, target) Then
            Return False
        End If
        If Not target.IsAbsoluteUri Then
            Return Not (candidate.StartsWith("//") OrElse candidate.StartsWith("/\") OrElse candidate.StartsWith("\"))
        End If
        Return (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps) AndAlso _
            String.Equals(target.Host, Request.Url.Host, StringComparison.OrdinalIgnoreCase)
    End Function
    Private Sub Reset()

    End Sub

    Protected Sub ProcessLoginFailed(ByVal message As String, ByVal userName As String)
        RaiseEvent LoginFailed(Me, New EventArgs())

        Dim tempSuccessURL As String = ApplicationSettings.Current.SignInPageUrl & "?message=" & Server.UrlEncode(message)
        If (Not SuccessURLParam Is Nothing) Then
            If (SuccessURLParam.Trim.Length > 0) Then
                tempSuccessURL += "&" & SuccessURLParam + "=" + Server.UrlEncode(SuccessURL)
            End If
        End If

        If Not userName Is Nothing AndAlso userName.Trim <> "" Then
            tempSuccessURL += "&UserName=" + Server.UrlEncode(userName.Trim)
        End If
        tempSuccessURL = tempSuccessURL & "&mode=yes"
        SystemUtils.shouldRollBackTransaction = True
        CType(Page, BaseClasses.Web.UI.BasePage).RemoveCurrentRequestFromSessionNavigationHistory()
        Response.Redirect(tempSuccessURL)
        Response.End()
    End Sub

#End Region

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ValvaTo.[Global]
        Get
            Return CType(Me.Context.ApplicationInstance, ValvaTo.[Global])
        End Get
    End Property

End Class

End Namespace
