' Defines the business-layer table for training requests. The base class parses the XML from
' TrainingRequestDefinition into a table definition, attaches a TrainingRequestSqlTable adapter on
' the same connection, and exposes each column by its fixed position in ColumnList. The shared
' helpers turn a where string into a SqlFilter, or into no filter when it is blank, and pass it to
' the single TrainingRequestTable.Instance to fetch, count, delete or export records, or to build
' DataTables. TrainingRequestTable can be created only through its shared Instance, and
' deserializing it yields that same Instance. Initialize must finish before any column accessor
' runs, since every accessor reads TableDefinition.
#Region "Imports statements"

Option Strict On
Imports System
Imports System.Collections
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Web
Imports System.Web.UI.WebControls


Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider


Imports ValvaTo.Data


#End Region 

Namespace Business

#Region "BaseTrainingRequestTable "

''' <summary>
''' Shared members below always go through TrainingRequestTable.Instance, so they all use a single
''' table definition and one adapter.
''' </summary>
<Serializable()> _
Public Class BaseTrainingRequestTable
  Inherits PrimaryKeyTable

  ''' <summary>
  ''' VB runs this initializer after MyBase.New returns and before Me.Initialize, so the XML string
  ''' is set when Initialize parses it.
  ''' </summary>
  Private ReadOnly TableDefinitionString As String = TrainingRequestDefinition.GetXMLString()

  #Region "Constructor"

  ' Warning - this constructor also calls the Database initialization routine
  Protected Sub New()
    MyBase.New()
    Me.Initialize()
  End Sub

  ''' <summary>
  ''' An override that skips MyBase.Initialize leaves TableDefinition, the adapter and the
  ''' connection unset, and every column accessor below then fails.
  ''' </summary>
  Protected Overridable Sub Initialize()
    Dim Converter As XmlTableDefinition = New XmlTableDefinition(TableDefinitionString)
    Me.TableDefinition = New BaseClasses.Data.TableDefinition()
    ' CreateQualifiedName gives "ValvaTo.Business.TrainingRequestTable, App_Code".
    Me.TableDefinition.TableClassName = System.Reflection.Assembly.CreateQualifiedName("App_Code", "ValvaTo.Business.TrainingRequestTable")

    ' The converter fills the definition's columns from the XML, and their order there fixes the
    ' ColumnList indexes 0 to 14 that the accessors below use.
    Converter.InitializeTableDefinition(Me.TableDefinition)
    ' The connection name comes from the XML definition and is then copied to the adapter, so the
    ' table and the adapter use the same database.
    Me.ConnectionName = Converter.GetConnectionName
    
    ' GetRecord and GetRecords cast results to TrainingRequestRecord, so this name must keep
    ' matching that class in App_Code.
    Me.RecordClassName = System.Reflection.Assembly.CreateQualifiedName("App_Code", "ValvaTo.Business.TrainingRequestRecord")
    Me.ApplicationName = "App_Code"

    ' Setup the DataAdapter object
    Me.DataAdapter = New TrainingRequestSqlTable
    ' TrainingRequestSqlTable must derive from MicrosoftDynamicSQLAdapter, or this cast throws. The
    ' adapter uses the same connection as the table.
    Me.DataAdapter.ConnectionName = Me.ConnectionName
    ' The table definition takes the adapter's metadata object, so this step must come after the
    ' adapter is created.
    Me.TableDefinition.AdapterMetaData = Me.DataAdapter.AdapterMetaData

  End Sub
  #End Region ' Constructor

  #Region "Data Adapter fields"

  ''' <summary>
  ''' Each column accessor reads a fixed index. If the XML reorders columns or changes a column's
  ''' type, CType throws InvalidCastException or returns the wrong column.
  ''' </summary>
  Public ReadOnly Property RequestIDColumn() As BaseClasses.Data.NumberColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(0), BaseClasses.Data.NumberColumn)
    End Get
  End Property

  ''' <summary>
  ''' The shared name properties read the singleton's definition rather than Me. They agree with the
  ''' instance accessors because Instance is the only object ever built.
  ''' </summary>
  Public Shared ReadOnly Property RequestIDName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(0).UniqueName
    End Get
  End Property

  Public ReadOnly Property EmployeeNoColumn() As BaseClasses.Data.StringColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(1), BaseClasses.Data.StringColumn)
    End Get
  End Property

  Public Shared ReadOnly Property EmployeeNoName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(1).UniqueName
    End Get
  End Property

  Public ReadOnly Property RequestDateColumn() As BaseClasses.Data.DateColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(2), BaseClasses.Data.DateColumn)
    End Get
  End Property

  Public Shared ReadOnly Property RequestDateName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(2).UniqueName
    End Get
  End Property

  Public ReadOnly Property CourseCodeColumn() As BaseClasses.Data.StringColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(3), BaseClasses.Data.StringColumn)
    End Get
  End Property

  Public Shared ReadOnly Property CourseCodeName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(3).UniqueName
    End Get
  End Property

  Public ReadOnly Property InstructorColumn() As BaseClasses.Data.StringColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(4), BaseClasses.Data.StringColumn)
    End Get
  End Property

  Public Shared ReadOnly Property InstructorName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(4).UniqueName
    End Get
  End Property

  Public ReadOnly Property LocationColumn() As BaseClasses.Data.StringColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(5), BaseClasses.Data.StringColumn)
    End Get
  End Property

  Public Shared ReadOnly Property LocationName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(5).UniqueName
    End Get
  End Property

  Public ReadOnly Property TrainingTypeCodeColumn() As BaseClasses.Data.StringColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(6), BaseClasses.Data.StringColumn)
    End Get
  End Property

  Public Shared ReadOnly Property TrainingTypeCodeName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(6).UniqueName
    End Get
  End Property

  Public ReadOnly Property ScheduledStartDateColumn() As BaseClasses.Data.DateColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(7), BaseClasses.Data.DateColumn)
    End Get
  End Property

  Public Shared ReadOnly Property ScheduledStartDateName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(7).UniqueName
    End Get
  End Property

  Public ReadOnly Property ScheduledEndDateColumn() As BaseClasses.Data.DateColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(8), BaseClasses.Data.DateColumn)
    End Get
  End Property

  Public Shared ReadOnly Property ScheduledEndDateName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(8).UniqueName
    End Get
  End Property

  Public ReadOnly Property BudgetCostColumn() As BaseClasses.Data.NumberColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(9), BaseClasses.Data.NumberColumn)
    End Get
  End Property

  Public Shared ReadOnly Property BudgetCostName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(9).UniqueName
    End Get
  End Property

  ''' <summary>
  ''' CourseNotes is the one column typed as ClobColumn, so this cast fails if it is redefined as an
  ''' ordinary string column.
  ''' </summary>
  Public ReadOnly Property CourseNotesColumn() As BaseClasses.Data.ClobColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(10), BaseClasses.Data.ClobColumn)
    End Get
  End Property

  Public Shared ReadOnly Property CourseNotesName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(10).UniqueName
    End Get
  End Property

  Public ReadOnly Property Approval1Column() As BaseClasses.Data.StringColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(11), BaseClasses.Data.StringColumn)
    End Get
  End Property

  Public Shared ReadOnly Property Approval1Name() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(11).UniqueName
    End Get
  End Property

  Public ReadOnly Property Approval1DateColumn() As BaseClasses.Data.DateColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(12), BaseClasses.Data.DateColumn)
    End Get
  End Property

  Public Shared ReadOnly Property Approval1DateName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(12).UniqueName
    End Get
  End Property

  Public ReadOnly Property Approval2Column() As BaseClasses.Data.StringColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(13), BaseClasses.Data.StringColumn)
    End Get
  End Property

  Public Shared ReadOnly Property Approval2Name() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(13).UniqueName
    End Get
  End Property

  Public ReadOnly Property Approval2DateColumn() As BaseClasses.Data.DateColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(14), BaseClasses.Data.DateColumn)
    End Get
  End Property

  Public Shared ReadOnly Property Approval2DateName() As String
    Get
      Return TrainingRequestTable.Instance.TableDefinition.ColumnList(14).UniqueName
    End Get
  End Property

  #End Region 'Data Adapter fields

  #Region "Convenience methods to get/set values of fields"

  #Region "GetRecord methods"
  ''' <summary>
  ''' Both overloads pass bMutable straight to GetRecordData. If it returns Nothing, CType yields
  ''' Nothing rather than throwing, so callers must check the result.
  ''' </summary>
  Public Function GetRecord(ByVal id As String, ByVal bMutable As Boolean) As TrainingRequestRecord
    Return CType(Me.GetRecordData(id, bMutable), TrainingRequestRecord)
  End Function
  
  Public Function GetRecord(ByVal id As KeyValue, ByVal bMutable As Boolean) As TrainingRequestRecord
    Return CType(Me.GetRecordData(id, bMutable), TrainingRequestRecord)
  End Function
  #End Region 'GetRecord for PrimaryKey(s)

  ' Add the new record; RequestID, an identity, comes from the database.
  Public Function NewRecord( _
      ByVal EmployeeNoValue As String,  _
      ByVal RequestDateValue As String,  _
      ByVal CourseCodeValue As String,  _
      ByVal InstructorValue As String,  _
      ByVal LocationValue As String,  _
      ByVal TrainingTypeCodeValue As String,  _
      ByVal ScheduledStartDateValue As String,  _
      ByVal ScheduledEndDateValue As String,  _
      ByVal BudgetCostValue As String,  _
      ByVal CourseNotesValue As String,  _
      ByVal Approval1Value As String,  _
      ByVal Approval1DateValue As String,  _
      ByVal Approval2Value As String,  _
      ByVal Approval2DateValue As String _
      ) As BaseClasses.Data.KeyValue

    ' Every value, including the dates and the number BudgetCost, arrives as a string and is
    ' handed to SetString with its typed column, so converting each value to its column's type is
    ' left to the column.
    Dim rec As IPrimaryKeyRecord = Me.CreateRecord

    rec.SetString(EmployeeNoValue, Me.EmployeeNoColumn)
    rec.SetString(RequestDateValue, Me.RequestDateColumn)
    rec.SetString(CourseCodeValue, Me.CourseCodeColumn)
    rec.SetString(InstructorValue, Me.InstructorColumn)
    rec.SetString(LocationValue, Me.LocationColumn)
    rec.SetString(TrainingTypeCodeValue, Me.TrainingTypeCodeColumn)
    rec.SetString(ScheduledStartDateValue, Me.ScheduledStartDateColumn)
    rec.SetString(ScheduledEndDateValue, Me.ScheduledEndDateColumn)
    rec.SetString(BudgetCostValue, Me.BudgetCostColumn)
    rec.SetString(CourseNotesValue, Me.CourseNotesColumn)
    rec.SetString(Approval1Value, Me.Approval1Column)
    rec.SetString(Approval1DateValue, Me.Approval1DateColumn)
    rec.SetString(Approval2Value, Me.Approval2Column)
    rec.SetString(Approval2DateValue, Me.Approval2DateColumn)

    ' GetID is read only after Create, so the returned key is the one of the inserted row.
    rec.Create()

    Return rec.GetID()

  End Function

  ''' <summary>
  ''' Without an order, this asks for page BaseTable.MIN_PAGE_NUMBER with batch size
  ''' BaseTable.MAX_BATCH_SIZE.
  ''' </summary>
  Public Shared Function GetRecords(ByVal where As String) As TrainingRequestRecord()
    Return GetRecords(where, _
      Nothing, BaseTable.MIN_PAGE_NUMBER, BaseTable.MAX_BATCH_SIZE)
  End Function

  Public Shared Function GetRecords(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As TrainingRequestRecord()
    Return GetRecords( where, _
      orderBy, BaseTable.MIN_PAGE_NUMBER, BaseTable.MAX_BATCH_SIZE) 
  End Function

  Public Shared Function GetRecords(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder, _
      ByVal pageIndex As Integer, ByVal pageSize As Integer) As TrainingRequestRecord()
    Dim whereFilter As SqlFilter = Nothing
    ' A where that is Nothing or only whitespace, such as "  " which trims to "", leaves
    ' whereFilter as Nothing, so no filter is passed.
    If (Not (where Is Nothing)) AndAlso (where.Trim <> "") Then
      whereFilter = New SqlFilter(where)
    End If
    Dim _recList As ArrayList = TrainingRequestTable.Instance.GetRecordList(whereFilter, orderBy, pageIndex, pageSize)
    ' ToArray with the element type gives a real TrainingRequestRecord array, so the outer CType
    ' succeeds. Type.GetType resolves this unqualified name only in the calling assembly or
    ' mscorlib.
    Return CType(_recList.ToArray(System.Type.GetType("ValvaTo.Business.TrainingRequestRecord")), TrainingRequestRecord())
  End Function

  Public Shared Function GetRecordCount(ByVal where As String) As Long
    Dim whereFilter As SqlFilter = Nothing
    If (Not (where Is Nothing)) AndAlso (where.Trim <> "") Then
      whereFilter = New SqlFilter(where)
    End If
    ' The count uses the same blank-where rule as GetRecords and passes Nothing as the second
    ' argument.
    Return TrainingRequestTable.Instance.GetRecordListCount(whereFilter, Nothing)
  End Function

  ' Get the first record found
  Public Shared Function GetRecord(ByVal where As String) As TrainingRequestRecord
    ' This overload only forwards with a Nothing order, so it follows the two-argument overload's
    ' rules.
    Dim defaultOrderBy As SqlBuilderSortOrder = Nothing
    Return TrainingRequestTable.GetRecord(where, defaultOrderBy)
  End Function

  ' Get the first record found
  Public Shared Function GetRecord(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As TrainingRequestRecord
    Dim whereFilter As SqlFilter = Nothing
    If (Not (where Is Nothing)) AndAlso (where.Trim <> "") Then
      whereFilter = New SqlFilter(where)
    End If
    ' Only one page of BaseTable.MIN_BATCH_SIZE rows is requested, and element 0 is taken. With a
    ' Nothing orderBy, no order is requested, so which matching row comes first is not fixed here.
    Dim _recList As ArrayList = TrainingRequestTable.Instance.GetRecordList(whereFilter, orderBy, BaseTable.MIN_PAGE_NUMBER, BaseTable.MIN_BATCH_SIZE)
    Dim rec As TrainingRequestRecord = Nothing
    ' An empty result returns Nothing instead of throwing.
    If _recList.Count > 0 Then
      rec = CType(_recList(0), TrainingRequestRecord)
    End If
    Return rec
  End Function

  ''' <summary>
  ''' Each GetDataTable overload builds from the matching GetRecords overload, so it inherits that
  ''' overload's paging defaults and blank-where rule.
  ''' </summary>
  Public Shared Function GetDataTable(ByVal where As String) As DataTable
    Dim recList As TrainingRequestRecord() = GetRecords(where)
    Return TrainingRequestTable.Instance.CreateDataTable(recList, Nothing)
  End Function

  Public Shared Function GetDataTable(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As DataTable
    Dim recList As TrainingRequestRecord() = GetRecords(where, orderBy)
    Return TrainingRequestTable.Instance.CreateDataTable(recList, Nothing)
  End Function

  Public Shared Function GetDataTable(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder, _
      ByVal pageIndex As Integer, ByVal pageSize As Integer) As DataTable
    Dim recList As TrainingRequestRecord() = GetRecords(where, orderBy, pageIndex, pageSize)
    Return TrainingRequestTable.Instance.CreateDataTable(recList, Nothing)
  End Function

  Public Shared Sub DeleteRecords(ByVal where As String)
    ' Unlike the other helpers, a blank where returns without deleting anything, so an empty
    ' filter can never reach DeleteRecordList and remove every row.
    If (where Is Nothing) OrElse (where.Trim = "") Then
      Return
    End If

    Dim _whereFilter As SqlFilter = New SqlFilter(where)
    TrainingRequestTable.Instance.DeleteRecordList(_whereFilter)
  End Sub

  ' Exports the records that match the where clause as XML
  Public Shared Function Export(ByVal where As String) As String
    Dim whereFilter As SqlFilter = Nothing
    If (Not (where Is Nothing)) AndAlso (where.Trim <> "") Then
      whereFilter = New SqlFilter(where)
    End If
    ' The blank-where rule is the same as in GetRecords, so a blank where passes no filter to
    ' ExportRecordData.
    Return TrainingRequestTable.Instance.ExportRecordData(whereFilter)
  End Function

  #End Region ' Convenience methods to get/set values of fields 

End Class

#End Region 'BaseTrainingRequestTable 


#Region "TrainingRequestTable"
  ''' <summary>
  ''' TrainingRequestTable is the concrete singleton that every shared member of the base class
  ''' routes through.
  ''' </summary>
  <Serializable()> _
  Public Class TrainingRequestTable
    Inherits BaseTrainingRequestTable
    Implements ISerializable
    Implements ISingleton
    ''' <summary>
    ''' Only the helper type is written, and no table data. On deserialization the helper stands in
    ''' for the table, and its GetRealObject swaps in Instance.
    ''' </summary>
    Private Sub GetObjectData(info As SerializationInfo, context As StreamingContext) Implements ISerializable.GetObjectData
      info.SetType(GetType(TrainingRequestTable_SerializationHelper))
    End Sub

    ''' <summary>
    ''' Being private, this constructor runs only for the shared Instance field below.
    ''' </summary>
    Private Sub New()
      MyBase.New()
    End Sub 
    ''' <summary>
    ''' The shared initializer runs once, on the type's first use. Through the base constructor it
    ''' runs Initialize, so the first call to any shared member triggers the XML load.
    ''' </summary>
    Public Shared ReadOnly Instance As TrainingRequestTable = New TrainingRequestTable()

    <Serializable()> _
    Private Class TrainingRequestTable_SerializationHelper
      Implements IObjectReference
      ''' <summary>
      ''' Returning the existing Instance makes every deserialized reference collapse to the one
      ''' table object, so its definition and adapter are never duplicated.
      ''' </summary>
      Public Function GetRealObject(context As StreamingContext) As Object Implements IObjectReference.GetRealObject
        Return TrainingRequestTable.Instance
      End Function
    End Class
  End Class
  
#End Region ' TrainingRequestTable


End Namespace
