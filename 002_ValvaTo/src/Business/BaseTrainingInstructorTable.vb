Option Strict Off

Imports System.Reflection

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider

Imports ValvaTo.Business
Imports ValvaTo.Data

Namespace Business
''' <summary>
''' Base table object for the TrainingInstructor table. The column indexes below follow the
''' ColumnNum order of TrainingInstructorDefinition and must change with it.
''' </summary>
<Serializable()> _
Public Class BaseTrainingInstructorTable
    Inherits BaseClasses.Data.PrimaryKeyTable

    ''' <summary>
    ''' Set by the field initializer after MyBase.New and before Initialize runs in the constructor.
    ''' </summary>
    Private Shadows ReadOnly TableDefinitionString As String = TrainingInstructorDefinition.GetXMLString()

    Protected Sub New()
        MyBase.New() 
        ' Initialize is overridable and called during construction, so an override runs before the
        ' derived class's field initializers.
        Initialize()
    End Sub
	
    ' This method is called by the constructor
    ' to initialize the internal properties of 
    ' this table object.

    protected overridable Sub Initialize()

        Dim xmlDef As XmlTableDefinition = _
			New XmlTableDefinition(TableDefinitionString)
        TableDefinition = new TableDefinition()
        ' Must name the concrete TrainingInstructorTable class in the App_Code assembly.
        TableDefinition.TableClassName = System.Reflection.Assembly.CreateQualifiedName("App_Code", "ValvaTo.Business.TrainingInstructorTable")
		
        xmlDef.InitializeTableDefinition(Me.TableDefinition)
        ' Must be set before it is copied onto the adapter below.
        ConnectionName = xmlDef.GetConnectionName()
        Me.RecordClassName = System.Reflection.Assembly.CreateQualifiedName("App_Code", "ValvaTo.Business.TrainingInstructorRecord")
	         
        ApplicationName = "App_Code"
        DataAdapter = _
            New ValvaTo.Data.TrainingInstructorSqlTable() 

	
		' DirectCast throws InvalidCastException unless the adapter derives from
		' MicrosoftDynamicSQLAdapter.
		DataAdapter.ConnectionName = ConnectionName		
        Me.TableDefinition.AdapterMetaData = DataAdapter.AdapterMetaData

    end sub


    ' This property provides direct access to the value of the record's InstructorCode field

    Public ReadOnly Property InstructorCodeColumn() As StringColumn
        Get
            ' Index 0 must be InstructorCode. Reordering the definition makes this cast throw or
            ' return the wrong column.
            InstructorCodeColumn = DirectCast((Me.TableDefinition.ColumnList(0)), StringColumn)
        End Get
    End Property

    Public Shared ReadOnly Property InstructorCodeName() As String
        Get
            ' Shared names resolve through the singleton TrainingInstructorTable.Instance.
            InstructorCodeName = TrainingInstructorTable.Instance.TableDefinition.ColumnList(0).UniqueName
        End Get
    End Property

    ' This property provides direct access to the value of the record's InstructorName field

    Public ReadOnly Property InstructorNameColumn() As StringColumn
        Get
            InstructorNameColumn = DirectCast((Me.TableDefinition.ColumnList(1)), StringColumn)
        End Get
    End Property

    Public Shared ReadOnly Property InstructorNameName() As String
        Get
            InstructorNameName = TrainingInstructorTable.Instance.TableDefinition.ColumnList(1).UniqueName
        End Get
    End Property

    ' This property provides direct access to the value of the record's Notes field

    Public ReadOnly Property NotesColumn() As ClobColumn
        Get
            ' Notes is a ClobColumn; declaring it as StringColumn would make the cast throw.
            NotesColumn = DirectCast((Me.TableDefinition.ColumnList(2)), ClobColumn)
        End Get
    End Property

    Public Shared ReadOnly Property NotesName() As String
        Get
            NotesName = TrainingInstructorTable.Instance.TableDefinition.ColumnList(2).UniqueName
        End Get
    End Property

    ' Methods to access individual records

    ' This method retrieves a single record given its record id.
    Public Function GetRecord(ByVal id As String, ByVal bMutable As Boolean) As TrainingInstructorRecord
        GetRecord = CType(Me.GetRecordData(id, bMutable), TrainingInstructorRecord)
    End Function

    Public Function GetRecord(ByVal id As KeyValue, ByVal bMutable As Boolean) As TrainingInstructorRecord
        GetRecord = CType(Me.GetRecordData(id, bMutable), TrainingInstructorRecord)
    End Function

    ' These methods create a new record in the table for this prototype.

    Public Function NewRecord(ByVal InstructorCodeValue As String _
	, ByVal InstructorNameValue As String _
	, ByVal NotesValue As String) As KeyValue

        ' SetString converts each value for its column, and only Create writes the row. The key is
        ' read after that.
        Dim ipkrec As BaseClasses.IPrimaryKeyRecord = Me.CreateRecord
		
        ipkrec.SetString(InstructorCodeValue, InstructorCodeColumn)
        ipkrec.SetString(InstructorNameValue, InstructorNameColumn)
        ipkrec.SetString(NotesValue, NotesColumn)

        ipkrec.Create()
        Return ipkrec.GetID
    End Function
	
    ' These methods return a collection of records from the table, given the where and order 
    ' by clauses

    Public Shared Function GetRecords(ByVal where As String) As TrainingInstructorRecord()
        ' Fetches the first page at MAX_BATCH_SIZE, so more rows than that are not returned.
        Return GetRecords(where, Nothing, BaseTable.MIN_PAGE_NUMBER, BaseTable.MAX_BATCH_SIZE)
    End Function
    Public Shared Function GetRecords(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As TrainingInstructorRecord()
        Return GetRecords(where, orderBy, BaseTable.MIN_PAGE_NUMBER, BaseTable.MAX_BATCH_SIZE)
    End Function
    Public Shared Function GetRecords(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder, ByVal pageIndex As Integer, ByVal pageSize As Integer) As TrainingInstructorRecord()

        Dim _where As SqlFilter = Nothing
        ' A null or blank clause passes no filter, which selects all rows.
        If where IsNot Nothing AndAlso where.Trim <> "" Then
            _where = New SqlFilter(where)
        End If

        Dim recordList As System.Collections.ArrayList = _
			TrainingInstructorTable.Instance.GetRecordList(_where, orderBy, pageIndex, pageSize)
        ' Type.GetType without an assembly name searches only the calling assembly and mscorlib. A
        ' Nothing result here makes ToArray throw.
        Return DirectCast(recordList.ToArray(Type.GetType("ValvaTo.Business.TrainingInstructorRecord")), TrainingInstructorRecord())
    End Function

    ' This method returns a record count which would be returned by the equivalent call to GetRecords()
    Public Shared Function GetRecordCount(ByVal where As String) As Long
        Dim _where As SqlFilter = Nothing
        If where IsNot Nothing AndAlso where.Trim <> "" Then
            _where = New SqlFilter(where)
        End If

        Return TrainingInstructorTable.Instance.GetRecordListCount(_where, Nothing)

    End Function


    ' These methods are more efficient 'FastForward' implementations of the GetRecords methods.  They only return a single
    ' record, but should be used if only one record is being retrieved as they are faster and use less resources.

    Public Shared Function GetRecord(ByVal where As String) As TrainingInstructorRecord
        ' The typed local keeps a bare Nothing from also matching the instance GetRecord(String,
        ' Boolean) overload.
        Dim orderBy As SqlBuilderSortOrder = Nothing
        Return GetRecord(where, orderBy)
    End Function
    Public Shared Function GetRecord(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As TrainingInstructorRecord

        Dim _where As SqlFilter = Nothing
        If where IsNot Nothing AndAlso where.Trim <> "" Then
            _where = New SqlFilter(where)
        End If

        ' Fetches only MIN_BATCH_SIZE rows from the first page. Without orderBy, the database
        ' decides which match comes first.
        Dim recordList As System.Collections.ArrayList = _
			TrainingInstructorTable.Instance.GetRecordList(_where, orderBy, BaseTable.MIN_PAGE_NUMBER, BaseTable.MIN_BATCH_SIZE)

        ' Returns Nothing when no row matches.
        GetRecord = Nothing
        If recordList.Count > 0 Then
            GetRecord = DirectCast(recordList(0), TrainingInstructorRecord)
        End If

    End Function

    ' These methods can be used to build data tables from the results of a dynamic query.
    Public Shared Function GetDataTable(ByVal where As String) As System.Data.DataTable
        Dim ary As TrainingInstructorRecord() = GetRecords(where)
        Return TrainingInstructorTable.Instance.CreateDataTable(ary, Nothing)
    End Function
    Public Shared Function GetDataTable(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As System.Data.DataTable
        Dim ary As TrainingInstructorRecord() = GetRecords(where, orderBy)
        Return TrainingInstructorTable.Instance.CreateDataTable(ary, Nothing)
    End Function
    Public Shared Function GetDataTable(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder, ByVal pageIndex As Integer, ByVal pageSize As Integer) As System.Data.DataTable
        Dim ary As TrainingInstructorRecord() = GetRecords(where, orderBy, pageIndex, pageSize)
        Return TrainingInstructorTable.Instance.CreateDataTable(ary, Nothing)
    End Function

    Public Shared Shadows Sub DeleteRecords(ByVal where As String)

		' A blank clause deletes nothing, whereas GetRecords and Export treat a blank clause as
		' all rows.
		If where Is Nothing OrElse where.Trim() = "" Then Return
		Dim whereFilter As SqlFilter = New SqlFilter(where)		
        TrainingInstructorTable.Instance.DeleteRecordList(whereFilter)

    End Sub

    ' This function generates CSV data from the table, given the where clause
    Public Shared Function Export(ByVal where As String) As String

        Dim _where As SqlFilter = Nothing
        If where IsNot Nothing AndAlso where.Trim <> "" Then
            _where = New SqlFilter(where)
        End If

        Return TrainingInstructorTable.Instance.ExportRecordData(_where)
    End Function

End Class
End Namespace
