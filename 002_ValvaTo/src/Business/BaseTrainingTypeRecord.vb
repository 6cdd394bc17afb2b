' Typed access to one row of the training-type table, bound through the shared TrainingTypeTable
' instance. Each of its three columns can be reached as a raw ColumnValue, as a string, or through
' a string property. Every one of these paths ends in the inherited GetValue or SetValue with the
' matching column object from TableUtils. Derived record classes are built through the protected
' constructors, which pass this same table to the base record.
Option Strict On
Imports System
Imports ValvaTo.Data
Imports BaseClasses

Namespace Business
Public Class BaseTrainingTypeRecord
	Inherits BaseClasses.Data.PrimaryKeyRecord
	
    ''' <summary>
    ''' Shared by every instance and set once when the class is initialized. All column lookups
    ''' below go through it, so each record reads and writes columns of this one table.
    ''' </summary>
    Public Shared ReadOnly TableUtils As TrainingTypeTable = TrainingTypeTable.Instance
    
    ''' <summary>
    ''' Protected, so only subclasses can create records; the base record is always tied to
    ''' TableUtils.
    ''' </summary>
    Protected Sub New()
        MyBase.New(TableUtils)
    End Sub
    
    ''' <summary>
    ''' Used to view an existing primary-key record through these typed accessors; the table passed
    ''' along is always TableUtils.
    ''' </summary>
    Protected Sub New(ByVal record As BaseClasses.Data.PrimaryKeyRecord)
        MyBase.New(record, TableUtils)
    End Sub
    
    Public Function GetTypeCodeValue() As BaseClasses.Data.ColumnValue
        Return Me.GetValue(TableUtils.TypeCodeColumn)
    End Function

    Public Function GetTypeCodeFieldValue() As String
        Return Me.GetValue(TableUtils.TypeCodeColumn).ToString()
    End Function

    Public Sub SetTypeCodeFieldValue(ByVal val As BaseClasses.Data.ColumnValue)
        Me.SetValue(val, TableUtils.TypeCodeColumn)
    End Sub

    ''' <summary>
    ''' Wraps the string in a new ColumnValue so that both overloads reach SetValue the same way.
    ''' </summary>
    Public Sub SetTypeCodeFieldValue(ByVal val As String)
        Dim tempVal As New BaseClasses.Data.ColumnValue(val)
        Me.SetValue(tempVal, TableUtils.TypeCodeColumn)
    End Sub

    Public Function GetTypeDescriptionValue() As BaseClasses.Data.ColumnValue
        Return Me.GetValue(TableUtils.TypeDescriptionColumn)
    End Function

    Public Function GetTypeDescriptionFieldValue() As String
        Return Me.GetValue(TableUtils.TypeDescriptionColumn).ToString()
    End Function

    Public Sub SetTypeDescriptionFieldValue(ByVal val As BaseClasses.Data.ColumnValue)
        Me.SetValue(val, TableUtils.TypeDescriptionColumn)
    End Sub

    Public Sub SetTypeDescriptionFieldValue(ByVal val As String)
        Dim tempVal As New BaseClasses.Data.ColumnValue(val)
        Me.SetValue(tempVal, TableUtils.TypeDescriptionColumn)
    End Sub

    Public Function GetNotesValue() As BaseClasses.Data.ColumnValue
        Return Me.GetValue(TableUtils.NotesColumn)
    End Function

    Public Function GetNotesFieldValue() As String
        Return Me.GetValue(TableUtils.NotesColumn).ToString()
    End Function

    Public Sub SetNotesFieldValue(ByVal val As BaseClasses.Data.ColumnValue)
        Me.SetValue(val, TableUtils.NotesColumn)
    End Sub

    Public Sub SetNotesFieldValue(ByVal val As String)
        Dim tempVal As New BaseClasses.Data.ColumnValue(val)
        Me.SetValue(tempVal, TableUtils.NotesColumn)
    End Sub

    ''' <summary>
    ''' Repeats the logic of GetTypeCodeFieldValue and the string setter in its own code instead of
    ''' calling them, so a change to one path must be copied to the other. TypeDescription and Notes
    ''' follow the same pattern.
    ''' </summary>
    Public Property TypeCode() As String
        Get
            Return Me.GetValue(TableUtils.TypeCodeColumn).ToString()
        End Get
        
        Set(ByVal val As String)
            Dim tempVal As New BaseClasses.Data.ColumnValue(val)
            Me.SetValue(tempVal, TableUtils.TypeCodeColumn)
        End Set
    End Property

    Public Property TypeDescription() As String
        Get
            Return Me.GetValue(TableUtils.TypeDescriptionColumn).ToString()
        End Get
        
        Set(ByVal val As String)
            Dim tempVal As New BaseClasses.Data.ColumnValue(val)
            Me.SetValue(tempVal, TableUtils.TypeDescriptionColumn)
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Me.GetValue(TableUtils.NotesColumn).ToString()
        End Get
        
        Set(ByVal val As String)
            Dim tempVal As New BaseClasses.Data.ColumnValue(val)
            Me.SetValue(tempVal, TableUtils.NotesColumn)
        End Set
    End Property

End Class

End Namespace
