Option Strict Off

Imports System.Reflection

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider

Imports ValvaTo.Business
Imports ValvaTo.Data

Namespace Business
''' <summary>
''' Base table object for the TrainingCourse table. The column accessors, record creation and the
''' shared query helpers all depend on the column order and types in TrainingCourseDefinition, so
''' that XML and the indexes below must change together.
''' </summary>
<Serializable()> _
Public Class BaseTrainingCourseTable
    Inherits BaseClasses.Data.PrimaryKeyTable

    ''' <summary>
    ''' Instance field initializers run after MyBase.New returns and before the rest of the
    ''' constructor, so this string is already set when Initialize is called below.
    ''' </summary>
    Private Shadows ReadOnly TableDefinitionString As String = TrainingCourseDefinition.GetXMLString()

    Protected Sub New()
        MyBase.New() 
        ' Initialize is overridable and runs inside this constructor. An override in a derived
        ' class therefore runs before that class's own field initializers and must not rely on
        ' them.
        Initialize()
    End Sub
	
    ' This method is called by the constructor
    ' to initialize the internal properties of 
    ' this table object.

    protected overridable Sub Initialize()

        Dim xmlDef As XmlTableDefinition = _
			New XmlTableDefinition(TableDefinitionString)
        ' The definition object must exist before the XML is loaded into it two steps later.
        TableDefinition = new TableDefinition()
        ' The name is qualified with the App_Code assembly and must name the concrete derived
        ' table class, not this base class.
        TableDefinition.TableClassName = System.Reflection.Assembly.CreateQualifiedName("App_Code", "ValvaTo.Business.TrainingCourseTable")
		
        xmlDef.InitializeTableDefinition(Me.TableDefinition)
        ' Read from the ConnectionName element of the definition. It must be set before it is
        ' copied onto the adapter below.
        ConnectionName = xmlDef.GetConnectionName()
        Me.RecordClassName = System.Reflection.Assembly.CreateQualifiedName("App_Code", "ValvaTo.Business.TrainingCourseRecord")
	         
        ApplicationName = "App_Code"
        DataAdapter = _
            New ValvaTo.Data.TrainingCourseSqlTable() 

	
		' DirectCast throws InvalidCastException unless the adapter derives from
		' MicrosoftDynamicSQLAdapter.
		DataAdapter.ConnectionName = ConnectionName		
        ' This runs last so the table definition receives the metadata of the adapter just
        ' configured.
        Me.TableDefinition.AdapterMetaData = DataAdapter.AdapterMetaData

    end sub


    ' This property provides direct access to the value of the record's CourseCode field

    Public ReadOnly Property CourseCodeColumn() As StringColumn
        Get
            ' Index 0 is CourseCode because its ColumnNum is 0 in the definition XML. If that
            ' order or the column type changes, this cast throws or returns the wrong column.
            CourseCodeColumn = DirectCast((Me.TableDefinition.ColumnList(0)), StringColumn)
        End Get
    End Property

    Public Shared ReadOnly Property CourseCodeName() As String
        Get
            ' This property is shared, so it reads the column from TrainingCourseTable.Instance
            ' rather than from any particular table object.
            CourseCodeName = TrainingCourseTable.Instance.TableDefinition.ColumnList(0).UniqueName
        End Get
    End Property

    ' This property provides direct access to the value of the record's CourseName field

    Public ReadOnly Property CourseNameColumn() As StringColumn
        Get
            CourseNameColumn = DirectCast((Me.TableDefinition.ColumnList(1)), StringColumn)
        End Get
    End Property

    Public Shared ReadOnly Property CourseNameName() As String
        Get
            CourseNameName = TrainingCourseTable.Instance.TableDefinition.ColumnList(1).UniqueName
        End Get
    End Property

    ' This property provides direct access to the value of the record's CourseTypeCode field

    Public ReadOnly Property CourseTypeCodeColumn() As StringColumn
        Get
            CourseTypeCodeColumn = DirectCast((Me.TableDefinition.ColumnList(2)), StringColumn)
        End Get
    End Property

    Public Shared ReadOnly Property CourseTypeCodeName() As String
        Get
            CourseTypeCodeName = TrainingCourseTable.Instance.TableDefinition.ColumnList(2).UniqueName
        End Get
    End Property

    ' This property provides direct access to the value of the record's Duration field

    Public ReadOnly Property DurationColumn() As NumberColumn
        Get
            ' Duration is stored as a float and is therefore exposed as a NumberColumn.
            DurationColumn = DirectCast((Me.TableDefinition.ColumnList(3)), NumberColumn)
        End Get
    End Property

    Public Shared ReadOnly Property DurationName() As String
        Get
            DurationName = TrainingCourseTable.Instance.TableDefinition.ColumnList(3).UniqueName
        End Get
    End Property

    ' This property provides direct access to the value of the record's RefStandard field

    Public ReadOnly Property RefStandardColumn() As StringColumn
        Get
            RefStandardColumn = DirectCast((Me.TableDefinition.ColumnList(4)), StringColumn)
        End Get
    End Property

    Public Shared ReadOnly Property RefStandardName() As String
        Get
            RefStandardName = TrainingCourseTable.Instance.TableDefinition.ColumnList(4).UniqueName
        End Get
    End Property

    ' This property provides direct access to the value of the record's TrainingGoals field

    Public ReadOnly Property TrainingGoalsColumn() As ClobColumn
        Get
            ' Text-typed columns are exposed as ClobColumn; declaring one as StringColumn would
            ' make the cast throw.
            TrainingGoalsColumn = DirectCast((Me.TableDefinition.ColumnList(5)), ClobColumn)
        End Get
    End Property

    Public Shared ReadOnly Property TrainingGoalsName() As String
        Get
            TrainingGoalsName = TrainingCourseTable.Instance.TableDefinition.ColumnList(5).UniqueName
        End Get
    End Property

    ' This property provides direct access to the value of the record's Recertification field

    Public ReadOnly Property RecertificationColumn() As NumberColumn
        Get
            RecertificationColumn = DirectCast((Me.TableDefinition.ColumnList(6)), NumberColumn)
        End Get
    End Property

    Public Shared ReadOnly Property RecertificationName() As String
        Get
            RecertificationName = TrainingCourseTable.Instance.TableDefinition.ColumnList(6).UniqueName
        End Get
    End Property

    ' This property provides direct access to the value of the record's Explanations field

    Public ReadOnly Property ExplanationsColumn() As ClobColumn
        Get
            ExplanationsColumn = DirectCast((Me.TableDefinition.ColumnList(7)), ClobColumn)
        End Get
    End Property

    Public Shared ReadOnly Property ExplanationsName() As String
        Get
            ExplanationsName = TrainingCourseTable.Instance.TableDefinition.ColumnList(7).UniqueName
        End Get
    End Property

    ' Methods to access individual records

    ' This method retrieves a single record given its record id.
    Public Function GetRecord(ByVal id As String, ByVal bMutable As Boolean) As TrainingCourseRecord
        ' CType throws InvalidCastException if the record data is not a TrainingCourseRecord.
        GetRecord = CType(Me.GetRecordData(id, bMutable), TrainingCourseRecord)
    End Function

    Public Function GetRecord(ByVal id As KeyValue, ByVal bMutable As Boolean) As TrainingCourseRecord
        GetRecord = CType(Me.GetRecordData(id, bMutable), TrainingCourseRecord)
    End Function

    ' These methods create a new record in the table for this prototype.

    Public Function NewRecord(ByVal CourseCodeValue As String _
	, ByVal CourseNameValue As String _
	, ByVal CourseTypeCodeValue As String _
	, ByVal DurationValue As String _
	, ByVal RefStandardValue As String _
	, ByVal TrainingGoalsValue As String _
	, ByVal RecertificationValue As String _
	, ByVal ExplanationsValue As String) As KeyValue

        ' Every value arrives as a string and SetString converts it for its column, so
        ' DurationValue and RecertificationValue must be text that parses as a number. CourseCode
        ' is the key and is marked required and not null in the definition, so it must be
        ' supplied.
        Dim ipkrec As BaseClasses.IPrimaryKeyRecord = Me.CreateRecord
		
        ipkrec.SetString(CourseCodeValue, CourseCodeColumn)
        ipkrec.SetString(CourseNameValue, CourseNameColumn)
        ipkrec.SetString(CourseTypeCodeValue, CourseTypeCodeColumn)
        ipkrec.SetString(DurationValue, DurationColumn)
        ipkrec.SetString(RefStandardValue, RefStandardColumn)
        ipkrec.SetString(TrainingGoalsValue, TrainingGoalsColumn)
        ipkrec.SetString(RecertificationValue, RecertificationColumn)
        ipkrec.SetString(ExplanationsValue, ExplanationsColumn)

        ' All fields are set before Create writes the row, and the key is read only after that.
        ipkrec.Create()
        Return ipkrec.GetID
    End Function
	
    ' These methods return a collection of records from the table, given the where and order 
    ' by clauses

    Public Shared Function GetRecords(ByVal where As String) As TrainingCourseRecord()
        ' Defaults to the first page with MAX_BATCH_SIZE, so rows beyond that batch size are not
        ' returned.
        Return GetRecords(where, Nothing, BaseTable.MIN_PAGE_NUMBER, BaseTable.MAX_BATCH_SIZE)
    End Function
    Public Shared Function GetRecords(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As TrainingCourseRecord()
        Return GetRecords(where, orderBy, BaseTable.MIN_PAGE_NUMBER, BaseTable.MAX_BATCH_SIZE)
    End Function
    Public Shared Function GetRecords(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder, ByVal pageIndex As Integer, ByVal pageSize As Integer) As TrainingCourseRecord()

        Dim _where As SqlFilter = Nothing
        ' A null, empty or whitespace-only clause passes no filter at all, which selects every
        ' row.
        If where IsNot Nothing AndAlso where.Trim <> "" Then
            _where = New SqlFilter(where)
        End If

        Dim recordList As System.Collections.ArrayList = _
			TrainingCourseTable.Instance.GetRecordList(_where, orderBy, pageIndex, pageSize)
        ' Type.GetType without an assembly name searches only the calling assembly and mscorlib.
        ' If it returns Nothing, ToArray throws.
        Return DirectCast(recordList.ToArray(Type.GetType("ValvaTo.Business.TrainingCourseRecord")), TrainingCourseRecord())
    End Function

    ' This method returns a record count which would be returned by the equivalent call to GetRecords()
    Public Shared Function GetRecordCount(ByVal where As String) As Long
        Dim _where As SqlFilter = Nothing
        If where IsNot Nothing AndAlso where.Trim <> "" Then
            _where = New SqlFilter(where)
        End If

        ' Counts with the same filter rules as GetRecords, but without paging or ordering.
        Return TrainingCourseTable.Instance.GetRecordListCount(_where, Nothing)

    End Function


    ' These methods are more efficient 'FastForward' implementations of the GetRecords methods.  They only return a single
    ' record, but should be used if only one record is being retrieved as they are faster and use less resources.

    Public Shared Function GetRecord(ByVal where As String) As TrainingCourseRecord
        ' A typed local is needed here, because a bare Nothing would also convert to Boolean and
        ' match the instance GetRecord(String, Boolean) overload.
        Dim orderBy As SqlBuilderSortOrder = Nothing
        Return GetRecord(where, orderBy)
    End Function
    Public Shared Function GetRecord(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As TrainingCourseRecord

        Dim _where As SqlFilter = Nothing
        If where IsNot Nothing AndAlso where.Trim <> "" Then
            _where = New SqlFilter(where)
        End If

        Dim recordList As System.Collections.ArrayList = _
			TrainingCourseTable.Instance.GetRecordList(_where, orderBy, BaseTable.MIN_PAGE_NUMBER, BaseTable.MIN_BATCH_SIZE)

        ' Returns Nothing when no row matches.
        GetRecord = Nothing
        If recordList.Count > 0 Then
            GetRecord = DirectCast(recordList(0), TrainingCourseRecord)
        End If

    End Function

    ' These methods can be used to build data tables from the results of a dynamic query.
    Public Shared Function GetDataTable(ByVal where As String) As System.Data.DataTable
        Dim ary As TrainingCourseRecord() = GetRecords(where)
        Return TrainingCourseTable.Instance.CreateDataTable(ary, Nothing)
    End Function
    Public Shared Function GetDataTable(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder) As System.Data.DataTable
        Dim ary As TrainingCourseRecord() = GetRecords(where, orderBy)
        Return TrainingCourseTable.Instance.CreateDataTable(ary, Nothing)
    End Function
    Public Shared Function GetDataTable(ByVal where As String, ByVal orderBy As SqlBuilderSortOrder, ByVal pageIndex As Integer, ByVal pageSize As Integer) As System.Data.DataTable
        Dim ary As TrainingCourseRecord() = GetRecords(where, orderBy, pageIndex, pageSize)
        Return TrainingCourseTable.Instance.CreateDataTable(ary, Nothing)
    End Function

    ''' <summary>
    ''' Shadows hides the inherited DeleteRecords, so calls made through the base class name still
    ''' reach the inherited method.
    ''' </summary>
    Public Shared Shadows Sub DeleteRecords(ByVal where As String)

		' A blank clause returns without deleting anything. This differs from the query and export
		' methods, where a blank clause means every row.
		If where Is Nothing OrElse where.Trim() = "" Then Return
		Dim whereFilter As SqlFilter = New SqlFilter(where)		
        TrainingCourseTable.Instance.DeleteRecordList(whereFilter)

    End Sub

    ' This function generates CSV data from the table, given the where clause
    Public Shared Function Export(ByVal where As String) As String

        Dim _where As SqlFilter = Nothing
        If where IsNot Nothing AndAlso where.Trim <> "" Then
            _where = New SqlFilter(where)
        End If

        ' A blank clause exports every row.
        Return TrainingCourseTable.Instance.ExportRecordData(_where)
    End Function

End Class
End Namespace
