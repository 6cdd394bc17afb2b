Imports System
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Utils
Imports BaseClasses.Web
Imports BaseClasses.Web.UI.WebControls


Namespace UI


''' <summary>
''' Lists rows of the table named by the Table URL parameter, filters them with two search controls,
''' and on a "selectvalue" event emits an updateTarget call carrying the chosen row's value and
''' display text.
''' </summary>
Public Class [LargeListSelector]
        Inherits ValvaTo.UI.BaseApplicationPage
        Implements System.Web.SessionState.IRequiresSessionState

    Protected Head1 As System.Web.UI.HtmlControls.HtmlHead

    Protected PageSettings As BaseClasses.Web.UI.WebControls.BasePageSettings

    Protected StartsWithCtl As BaseClasses.Web.UI.WebControls.SearchTextControl

    Protected StartsWithTextBoxCtl As BaseClasses.Web.UI.WebControls.TextBox

    Protected SearchTextBoxCtl As BaseClasses.Web.UI.WebControls.SearchTextControl

    Protected SearchTextBoxTextBoxCtl As BaseClasses.Web.UI.WebControls.TextBox

    Protected SearchButtonCtl As ValvaTo.UI.ThemeButton

    Protected Pagination As ValvaTo.UI.Pagination

    Protected ItemsTableRecordRepeater0 As BaseClasses.Web.UI.WebControls.RecordRepeater

    ''' <summary>
    ''' Receives the search events raised by StartsWithCtl and SearchTextBoxCtl once
    ''' MyBaseEventHookups_Safe has registered it.
    ''' </summary>
    Protected ItemsTable As ValvaTo.UI.Controls.LargeListSelector.ItemsTable

    Protected Form1 As System.Web.UI.HtmlControls.HtmlForm

    Protected Body1 As System.Web.UI.HtmlControls.HtmlGenericControl

    ''' <summary>
    ''' CType throws InvalidCastException if the configured profile is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Same cast pattern as Profile; the running application object must be ValvaTo.Global or the
    ''' cast throws.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As ValvaTo.[Global]
        Get
            Return CType(Me.Context.ApplicationInstance, ValvaTo.[Global])
        End Get
    End Property
	
    Public Sub New()
        ' Handlers are attached in the constructor so they are in place before the page's Init
        ' event fires.
        AddSpecialEventHookUps()
    End Sub

  ' Event hookups for this page
    Public Sub AddSpecialEventHookUps()

    ' Both Init handlers run in the order they were added: control wiring first, then URL
    ' parameter checks.
    AddHandler Me.INIT, AddressOf Me.MyBaseEventHookups_Safe

    AddHandler Me.INIT, AddressOf Page_Init_ValidateUrlParams

    AddHandler Me.Load, AddressOf Page_Load_RegisterAutoCloseScript

    ' ApplicationEvent is the route by which row commands such as "selectvalue" reach
    ' SenderButton_ApplicationEvent.
    AddHandler Me.ApplicationEvent, AddressOf SenderButton_ApplicationEvent

 End Sub

   ' ------------------------------------------------------------------------
    ' Call the existing Eventhook ups this class.....
    Protected Overridable Sub MyBaseEventHookups_Safe (ByVal sender as Object, ByVal e as EventArgs)

      ' Registering during Init means ItemsTable is consuming events from both search controls
      ' before Load and postback event handling.
      ApplicationEventArgs.RegisterEventConsumer(Me.ItemsTable, Me.StartsWithCtl, False)
      ApplicationEventArgs.RegisterEventConsumer(Me.ItemsTable, Me.SearchTextBoxCtl, False)
      ' Both controls search the same single column, the one named by the DisplayField URL
      ' parameter.
      Me.StartsWithCtl.SearchFields = Me.GetSearchFields()
      Me.SearchTextBoxCtl.SearchFields = Me.GetSearchFields()
    End Sub

	Private Sub Page_Init_ValidateUrlParams(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The same four keys are read again later through Request.Params by TableName, FieldName,
        ' DisplayFieldName and TargetName.
        Dim tableParam As String = NetUtils.GetUrlParam(Me, "Table", True)
        Dim fieldParam As String = NetUtils.GetUrlParam(Me, "Field", True)
        Dim displayFieldParam As String = NetUtils.GetUrlParam(Me, "DisplayField", True)
        Dim targetParam As String = NetUtils.GetUrlParam(Me, "Target", True)

        If (Not tableParam Is Nothing AndAlso Not fieldParam Is Nothing AndAlso  _
            Not displayFieldParam Is Nothing AndAlso Not targetParam Is Nothing AndAlso  _
            tableParam.Length >= 1 AndAlso  _
            fieldParam.Length >= 1 AndAlso  _
            displayFieldParam.Length >= 1 AndAlso  _
            targetParam.Length >= 1) Then

        End If
    End Sub

#Region "Utility routines"
  ' Utility Routines ...............................................................
    Protected ReadOnly Property TableName() As String
        Get
            ' Request.Params also searches form fields, cookies and server variables, and returns
            ' Nothing when the key is absent.
            Return Request.Params("Table")
        End Get
    End Property

    Protected ReadOnly Property FieldName() As String
        Get
            Return Request.Params("Field")
        End Get
    End Property

    Protected ReadOnly Property DisplayFieldName() As String
        Get
            Return Request.Params("DisplayField")
        End Get
    End Property

    Protected ReadOnly Property TargetName() As String
        Get
            Return Request.Params("Target")
        End Get
    End Property

    ''' <summary>
    ''' First treats Table as a type name; if that throws, retries once with the built name, e.g.
    ''' "Order Items" becomes "MyApp9.Order_ItemsAccess,MyApp9" in Namespace.Type,Assembly form.
    ''' </summary>
    Protected Overloads Function GetTable() As BaseTable
        Dim tblName As String = Me.TableName
        Try
            Return BaseTable.CreateInstance(tblName)
        Catch
            ' If the first attempt threw because Table was missing, tblName is Nothing here and
            ' Replace raises NullReferenceException.
            tblName = String.Format("{0}.{1}Access,{2}", "MyApp9", _
                tblName.Replace(" ", "_"), "MyApp9")
            ' Not guarded, so a failure of the fallback name propagates to the caller.
            Return BaseTable.CreateInstance(tblName)
        End Try
  End Function

    ''' <summary>
    ''' Returns only DisplayField, so searches match against the displayed column, not the stored
    ''' Field column.
    ''' </summary>
    Protected Function GetSearchFields() As String
        Return Me.DisplayFieldName
    End Function


#End Region


#Region "Setup for Value Selection and Launching"
    ''' <summary>
    ''' Both columns are looked up in the record's own table definition by any of their names, e.g.
    ''' Field=ID and DisplayField=Name give value "42" and text "Blue".
    ''' </summary>
    Public Sub SelectRecord(ByVal r As IRecord)
        Dim td As TableDefinition = r.TableAccess.TableDefinition
        Dim field As BaseColumn = td.ColumnList.GetByAnyName(Me.FieldName)
        Dim displayField As BaseColumn = td.ColumnList.GetByAnyName(Me.DisplayFieldName)
        Dim value As String = r.GetString(field)
        ' Text passes through the column's display formatting, while the value at 369 stays the
        ' raw string form.
        Dim text As String = displayField.ToDisplayString(r.GetValue(displayField))

        Me.RegisterSelectValueScript(value, text)

    End Sub
    Private Sub RegisterSelectValueScript(ByVal value As String, ByVal text As String)
        ' Each string becomes a JScript literal, so quotes or line breaks in the data cannot break
        ' the generated call.
        Dim code As String = String.Format("updateTarget({0}, {1});", _
        AspxTextWriter.CreateJScriptStringLiteral(value), _
        AspxTextWriter.CreateJScriptStringLiteral(text))
        Dim script As String = AspxTextWriter.CreateJScriptBlock(code)

        ' send the script to the client for automatic execution
        Me.ClientScript.RegisterStartupScript(GetType(String), "SelectValueScript", script)
    End Sub
    ''' <summary>
    ''' Every record component gets the same URL-named table; requester is ignored.
    ''' </summary>
    Public Overrides Function GetTable(ByVal requester As IRecordComponent) As BaseClasses.Data.BaseTable
        Return Me.GetTable
    End Function
    Protected Overrides Sub UpdateSessionNavigationHistory()
       ' No need to update navigation history as this page does not refer to itself.
    End Sub

#End Region

#Region "Auto Close supporting code"

    ''' <summary>
    ''' Runs on every Load, postbacks included, so the script is registered on each response.
    ''' </summary>
    Private Sub Page_Load_RegisterAutoCloseScript(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.RegisterAutoCloseScript()
    End Sub


    Private Sub RegisterAutoCloseScript()

        ' Do not register an auto-close script if we are using a browser that 
        ' does not support the javascript 'attachEvent' method.
        Dim browser As String = StringUtils.InvariantUCase(Me.Request.Browser.Browser)
        ' The name is upper-cased first, so any browser name containing "IE" passes this test; the
        ' version check then drops majors below 5.
        If (browser.IndexOf("IE") < 0) Then
            Return
        End If
        If (Me.Request.Browser.MajorVersion < 5) Then
            Return
        End If

        ' The opener guard skips attaching when there is no opener window or it has already
        ' closed.
        Dim script As String = AspxTextWriter.CreateJScriptBlock( _
            "function onParentUnload() { window.close(); }" & vbCrLf & _
            "if (window.opener && !window.opener.closed) { window.opener.attachEvent('onunload', onParentUnload);}")

        ' A client script block renders near the top of the form, so the unload hook attaches as
        ' soon as the page parses.
        Me.ClientScript.RegisterClientScriptBlock(GetType(String), "AutoCloseScript", script)

    End Sub

    ' Finds the nearest control, starting with the given one, that is a record component
    Private Function GetRecordComponent(ByVal c As Control) As BaseClasses.IRecordComponent
        ' Checks c itself before its ancestors; reaching the root without a match returns Nothing.
        While (Not c Is Nothing)
            If (TypeOf c Is IRecordComponent) Then
                Return CType(c, IRecordComponent)
            End If
            c = c.Parent
        End While
        Return Nothing
    End Function
#End Region

#Region "Command Button Event Handling"


    Protected Overridable Sub SenderButton_ApplicationEvent(ByVal args As BaseClasses.ApplicationEventArgs)
        ' The event name is compared lower-cased, so any casing of "selectvalue" matches; other
        ' names fall through to Case Else and do nothing.
        Select Case StringUtils.InvariantLCase(args.CustomEventName) 
            Case "selectvalue"
                ' Get the record we are working on of the "Sender".
                Dim ctlr As Control = CType(args.EventSource, Control)
                Dim rc As IRecordComponent = Me.GetRecordComponent(ctlr)
                ' If no record component was found, rc is Nothing, CType passes it through, and
                ' the next call raises NullReferenceException.
                Dim rds As IRecordSource = CType(rc, IRecordSource)
                Dim r As BaseClasses.IRecord = rds.GetRecordData(False)

                    ' We select the value here.
                    Me.SelectRecord(r)
            Case Else
        End Select

    End Sub

#End Region

End Class

End Namespace
