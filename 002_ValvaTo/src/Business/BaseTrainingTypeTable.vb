' Defines the data-access class for the training type table and a singleton subclass that does the
' real work. The base constructor builds a table definition from an XML definition string, sets
' the record class and connection, and attaches a SQL adapter. Typed column properties and shared
' query helpers sit on top of that definition. Every shared helper goes through
' TrainingTypeTable.Instance, so the first call to any of them constructs the singleton and runs
' Initialize. Serialization is redirected through a helper so that deserializing always yields
' that same Instance.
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

#Region "BaseTrainingTypeTable "

''' <summary>
''' Base for TrainingTypeTable. The constructor is Protected, so callers reach it only through the
''' subclass singleton.
''' </summary>
<Serializable()> _
Public Class BaseTrainingTypeTable
  Inherits PrimaryKeyTable

  ''' <summary>
  ''' VB runs field initializers after MyBase.New and before the rest of the constructor, so this
  ''' string is already set when New calls Initialize.
  ''' </summary>
  Private ReadOnly TableDefinitionString As String = TrainingTypeDefinition.GetXMLString()

  #Region "Constructor"

  ' Warning - this constructor also calls the Database initialization routine
  Protected Sub New()
    MyBase.New()
    Me.Initialize()
  End Sub

  ''' <summary>
  ''' The order matters here: the definition is filled from the XML first, and the adapter gets the
  ''' connection name just read. The adapter's metadata is attached to the definition only after the
  ''' adapter exists. Initialize is Overridable and is called from the constructor.
  ''' </summary>
  Protected Overridable Sub Initialize()
    Dim Converter As XmlTableDefinition = New XmlTableDefinition(TableDefinitionString)
    Me.TableDefinition = New BaseClasses.Data.TableDefinition()
    ' CreateQualifiedName gives "ValvaTo.Business.TrainingTypeTable, App_Code".
    Me.TableDefinition.TableClassName = System.Reflection.Assembly.CreateQualifiedName("App_Code", "ValvaTo.Business.TrainingTypeTable")

    ' Fills the column list that the column properties below index by position.
    Converter.InitializeTableDefinition(Me.TableDefinition)
    Me.ConnectionName = Converter.GetConnectionName
    
    ' Names the record type whose instances GetRecord and GetRecords cast their results to.
    Me.RecordClassName = System.Reflection.Assembly.CreateQualifiedName("App_Code", "ValvaTo.Business.TrainingTypeRecord")
    Me.ApplicationName = "App_Code"

    ' Setup the DataAdapter object
    Me.DataAdapter = New TrainingTypeSqlTable
    Me.DataAdapter.ConnectionName = Me.ConnectionName
    ' Links the definition to the adapter's metadata so both describe the same table.
    Me.TableDefinition.AdapterMetaData = Me.DataAdapter.AdapterMetaData

  End Sub
  #End Region ' Constructor

  #Region "Data Adapter fields"
  
  #Region "TypeCode Field"

  ''' <summary>
  ''' Column accessors read ColumnList by position (0, 1, 2), so they depend on the column order in
  ''' the XML definition. If a column at that index has another type, the CType fails at runtime.
  ''' </summary>
  Public ReadOnly Property TypeCodeColumn() As BaseClasses.Data.StringColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(0), BaseClasses.Data.StringColumn)
    End Get
  End Property

  ''' <summary>
  ''' Shared, so it needs no instance of its own. It reads the singleton's definition, which
  ''' constructs Instance on first use.
  ''' </summary>
  Public Shared ReadOnly Property TypeCodeName() As String
    Get
      Return TrainingTypeTable.Instance.TableDefinition.ColumnList(0).UniqueName
    End Get
  End Property
  
  #End Region 'TypeCode Field

  #Region "TypeDescription Field"

  Public ReadOnly Property TypeDescriptionColumn() As BaseClasses.Data.StringColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(1), BaseClasses.Data.StringColumn)
    End Get
  End Property

  Public Shared ReadOnly Property TypeDescriptionName() As String
    Get
      Return TrainingTypeTable.Instance.TableDefinition.ColumnList(1).UniqueName
    End Get
  End Property
  
  #End Region 'TypeDescription Field

  #Region "Notes Field"

  ''' <summary>
  ''' Typed as ClobColumn, unlike the two StringColumn fields, yet NewRecord still sets it with
  ''' SetString.
  ''' </summary>
  Public ReadOnly Property NotesColumn() As BaseClasses.Data.ClobColumn
    Get
      Return CType(Me.TableDefinition.ColumnList(2), BaseClasses.Data.ClobColumn)
    End Get
  End Property

  Public Shared ReadOnly Property NotesName() As String
    Get
      Return TrainingTypeTable.Instance.TableDefinition.ColumnList(2).UniqueName
    End Get
  End Property
  
  #End Region 'Notes Field

  #End Region 'Data Adapter fields

  #Region "Convenience methods to get/set values of fields"

  #Region "GetRecord methods"
  ''' <summary>
  ''' Passes bMutable straight through to GetRecordData and casts the result to TrainingTypeRecord.
  ''' </summary>
  Public Function GetRecord(ByVal id As String, ByVal bMutable As Boolean) As TrainingTypeRecord
    Return CType(Me.GetRecordData(id, bMutable), TrainingTypeRecord)
  End Function
  
  Public Function GetRecord(ByVal id As KeyValue, ByVal bMutable As Boolean) As TrainingTypeRecord
    Return CType(Me.GetRecordData(id, bMutable), TrainingTypeRecord)
  End Function
  #End Region 'GetRecord for PrimaryKey(s)

  ' Add the new record
  Public Function NewRecord( _
      ByVal TypeCodeValue As String,  _
      ByVal TypeDescriptionValue As String,  _
      ByVal NotesValue As String _
      ) As BaseClasses.Data.KeyValue

    ' Sets the three values, then calls Create before GetID, so the returned key is read only
    ' after the record has been created.
    Dim rec As IPrimaryKeyRecord = Me.CreateRecord

    rec.SetString(TypeCodeValue, Me.TypeCodeColumn)
    rec.SetString(TypeDescriptionValue, Me.TypeDescriptionColumn)
    rec.SetString(NotesValue, Me.NotesColumn)

    rec.Create()

    Return rec.GetID()

  End Function

  ''' <summary>
  ''' With no order given, this uses the first page (MIN_PAGE_NUMBER) and the largest batch
  ''' (MAX_BATCH_SIZE).
  ''' </summary>
  Public Shared Function GetRecords(ByVal where As String) As TrainingTypeRecord()
    Return GetRecords(where, _
      Nothing, BaseTable.MIN_PAGE_NUMBER, BaseTable.MAX_BATCH_SIZE)
  End Function

  Public Shared Function GetRecords(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As TrainingTypeRecord()
    Return GetRecords( where, _
      orderBy, BaseTable.MIN_PAGE_NUMBER, BaseTable.MAX_BATCH_SIZE) 
  End Function

  Public Shared Function GetRecords(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder, _
      ByVal pageIndex As Integer, ByVal pageSize As Integer) As TrainingTypeRecord()
    Dim whereFilter As SqlFilter = Nothing
    ' A null or whitespace-only clause, such as "  ", trims to "" and leaves whereFilter as
    ' Nothing instead of building an SqlFilter.
    If (Not (where Is Nothing)) AndAlso (where.Trim <> "") Then
      whereFilter = New SqlFilter(where)
    End If
    Dim _recList As ArrayList = TrainingTypeTable.Instance.GetRecordList(whereFilter, orderBy, pageIndex, pageSize)
    ' The element type for ToArray is resolved by name at runtime. The list items must be
    ' TrainingTypeRecord instances for the array cast to succeed.
    Return CType(_recList.ToArray(System.Type.GetType("ValvaTo.Business.TrainingTypeRecord")), TrainingTypeRecord())
  End Function

  Public Shared Function GetRecordCount(ByVal where As String) As Long
    Dim whereFilter As SqlFilter = Nothing
    If (Not (where Is Nothing)) AndAlso (where.Trim <> "") Then
      whereFilter = New SqlFilter(where)
    End If
    ' Counts with the same blank-clause rule as GetRecords; no sort order is passed.
    Return TrainingTypeTable.Instance.GetRecordListCount(whereFilter, Nothing)
  End Function

  ' Get the first record found
  Public Shared Function GetRecord(ByVal where As String) As TrainingTypeRecord
    ' Delegates with a Nothing sort order.
    Dim defaultOrderBy As SqlBuilderSortOrder = Nothing
    Return TrainingTypeTable.GetRecord(where, defaultOrderBy)
  End Function

  ' Get the first record found
  Public Shared Function GetRecord(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As TrainingTypeRecord
    Dim whereFilter As SqlFilter = Nothing
    If (Not (where Is Nothing)) AndAlso (where.Trim <> "") Then
      whereFilter = New SqlFilter(where)
    End If
    ' Requests only MIN_BATCH_SIZE rows from the first page. It returns the first row, or Nothing
    ' when the list is empty.
    Dim _recList As ArrayList = TrainingTypeTable.Instance.GetRecordList(whereFilter, orderBy, BaseTable.MIN_PAGE_NUMBER, BaseTable.MIN_BATCH_SIZE)
    Dim rec As TrainingTypeRecord = Nothing
    If _recList.Count > 0 Then
      rec = CType(_recList(0), TrainingTypeRecord)
    End If
    Return rec
  End Function

  Public Shared Function GetDataTable(ByVal where As String) As DataTable
    Dim recList As TrainingTypeRecord() = GetRecords(where)
    ' Builds the DataTable from the typed array that GetRecords returns, passing Nothing as the
    ' second argument.
    Return TrainingTypeTable.Instance.CreateDataTable(recList, Nothing)
  End Function

  Public Shared Function GetDataTable(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As DataTable
    Dim recList As TrainingTypeRecord() = GetRecords(where, orderBy)
    Return TrainingTypeTable.Instance.CreateDataTable(recList, Nothing)
  End Function

  Public Shared Function GetDataTable(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder, _
      ByVal pageIndex As Integer, ByVal pageSize As Integer) As DataTable
    Dim recList As TrainingTypeRecord() = GetRecords(where, orderBy, pageIndex, pageSize)
    Return TrainingTypeTable.Instance.CreateDataTable(recList, Nothing)
  End Function

  Public Shared Sub DeleteRecords(ByVal where As String)
    ' Unlike the other helpers, a null or blank clause here returns early, so a blank clause never
    ' reaches DeleteRecordList.
    If (where Is Nothing) OrElse (where.Trim = "") Then
      Return
    End If

    Dim _whereFilter As SqlFilter = New SqlFilter(where)
    TrainingTypeTable.Instance.DeleteRecordList(_whereFilter)
  End Sub

  ' Exports the records that match the where clause as XML
  Public Shared Function Export(ByVal where As String) As String
    Dim whereFilter As SqlFilter = Nothing
    If (Not (where Is Nothing)) AndAlso (where.Trim <> "") Then
      whereFilter = New SqlFilter(where)
    End If
    ' Passes Nothing as the filter when the clause is blank, as GetRecords does.
    Return TrainingTypeTable.Instance.ExportRecordData(whereFilter)
  End Function

  #End Region ' Convenience methods to get/set values of fields 

End Class

#End Region 'BaseTrainingTypeTable 


#Region "TrainingTypeTable"
  ''' <summary>
  ''' Singleton: the constructor is private, and the shared Instance field is the only instance this
  ''' class creates.
  ''' </summary>
  <Serializable()> _
  Public Class TrainingTypeTable
    Inherits BaseTrainingTypeTable
    Implements ISerializable
    Implements ISingleton
    Private Sub GetObjectData(info As SerializationInfo, context As StreamingContext) Implements ISerializable.GetObjectData
      ' No field data is written; the stream records only the helper type. On deserialization, the
      ' helper's GetRealObject substitutes Instance.
      info.SetType(GetType(TrainingTypeTable_SerializationHelper))
    End Sub

    Private Sub New()
      MyBase.New()
    End Sub 
    ''' <summary>
    ''' A Shared ReadOnly field, initialized once when the type is initialized. Constructing it runs
    ''' the base Initialize.
    ''' </summary>
    Public Shared ReadOnly Instance As TrainingTypeTable = New TrainingTypeTable()

    <Serializable()> _
    Private Class TrainingTypeTable_SerializationHelper
      Implements IObjectReference
      ''' <summary>
      ''' Returning Instance means deserialized references resolve to the existing singleton instead
      ''' of a copy.
      ''' </summary>
      Public Function GetRealObject(context As StreamingContext) As Object Implements IObjectReference.GetRealObject
        Return TrainingTypeTable.Instance
      End Function
    End Class
  End Class
  
#End Region ' TrainingTypeTable


End Namespace
