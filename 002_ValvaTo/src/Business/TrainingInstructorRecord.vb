Imports System
Imports System.Collections
Imports System.Data
Imports System.Data.SqlTypes
Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider
Imports BaseClasses.Utils
Imports ValvaTo.Business
Imports ValvaTo.Business.Utils

Namespace Business


''' <summary>
''' The BaseTrainingInstructorRecord object models the data from a row in the TrainingInstructor table.
''' </summary>
Public Class BaseTrainingInstructorRecord
    Inherits PrimaryKeyRecord
    
    ''' <summary>
    ''' The static BaseTableUtility class encapsulates all the utility methods for the
    ''' TrainingInstructor table. The methods can be accessed using the singleton
    ''' <see cref="TrainingInstructorRecord.TableUtils" /> object.
    ''' </summary>
    Public Shared ReadOnly TableUtils As TrainingInstructorTable = TrainingInstructorTable.Instance
    
    ''' <summary>
    ''' This is the constructor which creates a new Record for this table,
    ''' representing a new row that can be populated and then added to the table in the database.
    ''' </summary>
    Protected Sub New()
        ' All records share the single TrainingInstructorTable.Instance through TableUtils. It is
        ' a shared field, so it is set before any record is constructed.
        MyBase.New(TableUtils)
    End Sub 'New
    
    ''' <summary>
    ''' This is a copy constructor to be used when duplicating this record object.
    ''' </summary>
	''' <param name="record">A TrainingInstructorRecord instance to copy from.</param>
    Protected Sub New(ByVal record As PrimaryKeyRecord)
        ' The copy is bound to the TrainingInstructor table, whatever table the source record came
        ' from.
        MyBase.New(record, TableUtils)
    End Sub 'New
    
    ' This is a "helper" method that returns a ColumnValue object for this record.
    Public Function GetInstructorCodeValue() As ColumnValue
        ' This reads the same column as the InstructorCode property and the string helpers, so
        ' every route reads and writes one stored value.
        Return MyBase.GetValue(BaseTrainingInstructorRecord.TableUtils.InstructorCodeColumn)
    End Function
    
    ' This is a "helper" method, but gets the column value as a string.
    Public Function GetInstructorCodeFieldValue() As String
        ' The string form cannot tell a SQL NULL from text, so use GetInstructorCodeValue when
        ' that matters.
        Return Me.GetValue(BaseTrainingInstructorRecord.TableUtils.InstructorCodeColumn).ToString
    End Function
    
    ' This is a "helper" method, and allows you to set the value for this column in this record.
    '   Whenever possible you should try to use the "strongly typed" Set fields methods instead of this one.
    '   This method can be used in generic code and also allows you to specify ColumnValue's to
    '   use when inserting SQL NULL values into the database.
    Public Sub SetInstructorCodeFieldValue(ByVal val As ColumnValue)
        MyBase.SetValue(val, BaseTrainingInstructorRecord.TableUtils.InstructorCodeColumn)
    End Sub
    
    ' This is a "helper" method, and sets the value as a string.
    '   Whenever possible you should try to use the "strongly typed" Set fields methods instead of this one.
    Public Sub SetInstructorCodeFieldValue(ByVal val As String)
        Me.SetValue(New ColumnValue(val), BaseTrainingInstructorRecord.TableUtils.InstructorCodeColumn)
    End Sub
    
    ' This is a "helper" method that returns a ColumnValue object for this record.
    Public Function GetInstructorNameValue() As ColumnValue
        Return MyBase.GetValue(BaseTrainingInstructorRecord.TableUtils.InstructorNameColumn)
    End Function
    
    ' This is a "helper" method, but gets the column value as a string.
    Public Function GetInstructorNameFieldValue() As String
        ' The same NULL caveat applies as for GetInstructorCodeFieldValue.
        Return Me.GetValue(BaseTrainingInstructorRecord.TableUtils.InstructorNameColumn).ToString
    End Function
    
    ' This is a "helper" method, and allows you to set the value for this column in this record.
    '   Whenever possible you should try to use the "strongly typed" Set fields methods instead of this one.
    '   This method can be used in generic code and also allows you to specify ColumnValue's to
    '   use when inserting SQL NULL values into the database.
    Public Sub SetInstructorNameFieldValue(ByVal val As ColumnValue)
        MyBase.SetValue(val, BaseTrainingInstructorRecord.TableUtils.InstructorNameColumn)
    End Sub
    
    ' This is a "helper" method, and sets the value as a string.
    '   Whenever possible you should try to use the "strongly typed" Set fields methods instead of this one.
    Public Sub SetInstructorNameFieldValue(ByVal val As String)
        Me.SetValue(New ColumnValue(val), BaseTrainingInstructorRecord.TableUtils.InstructorNameColumn)
    End Sub
    
    ' This is a "helper" method that returns a ColumnValue object for this record.
    Public Function GetNotesValue() As ColumnValue
        Return MyBase.GetValue(BaseTrainingInstructorRecord.TableUtils.NotesColumn)
    End Function
    
    ' This is a "helper" method, but gets the column value as a string.
    Public Function GetNotesFieldValue() As String
        ' The same NULL caveat applies as for GetInstructorCodeFieldValue.
        Return Me.GetValue(BaseTrainingInstructorRecord.TableUtils.NotesColumn).ToString
    End Function
    
    ' This is a "helper" method, and allows you to set the value for this column in this record.
    '   Whenever possible you should try to use the "strongly typed" Set fields methods instead of this one.
    '   This method can be used in generic code and also allows you to specify ColumnValue's to
    '   use when inserting SQL NULL values into the database.
    Public Sub SetNotesFieldValue(ByVal val As ColumnValue)
        MyBase.SetValue(val, BaseTrainingInstructorRecord.TableUtils.NotesColumn)
    End Sub
    
    ' This is a "helper" method, and sets the value as a string.
    '   Whenever possible you should try to use the "strongly typed" Set fields methods instead of this one.
    Public Sub SetNotesFieldValue(ByVal val As String)
        Me.SetValue(New ColumnValue(val), BaseTrainingInstructorRecord.TableUtils.NotesColumn)
    End Sub
    
    ' This property provides direct access to the value of the record's InstructorCode field.
    Public Property InstructorCode() As String
        Get
            ' Reads through the same TableUtils column object the helper methods use, so the
            ' property and the helpers stay in step.
            Return Me.GetValue(TableUtils.InstructorCodeColumn).ToString
        End Get
        Set(ByVal val As String)
            Me.SetValue(New ColumnValue(val), TableUtils.InstructorCodeColumn)
        End Set
    End Property
    
    ' This property provides direct access to the value of the record's InstructorName field.
    Public Property InstructorName() As String
        Get
            Return Me.GetValue(TableUtils.InstructorNameColumn).ToString
        End Get
        Set(ByVal val As String)
            Me.SetValue(New ColumnValue(val), TableUtils.InstructorNameColumn)
        End Set
    End Property
    
    ' This property provides direct access to the value of the record's Notes field.
    Public Property Notes() As String
        Get
            Return Me.GetValue(TableUtils.NotesColumn).ToString
        End Get
        Set(ByVal val As String)
            Me.SetValue(New ColumnValue(val), TableUtils.NotesColumn)
        End Set
    End Property
	
End Class 'BaseTrainingInstructorRecord
	

	
'	The TrainingInstructorRecord extends the BaseTrainingInstructorRecord.
<Serializable()> _
Public Class TrainingInstructorRecord
	Inherits BaseTrainingInstructorRecord

    ''' <summary>
    ''' The base class has only Protected constructors, so this public one is the way to create a
    ''' new instructor row. Only this derived class carries Serializable.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub    
    	
End Class ' End of class
End Namespace
