Option Strict On
Imports Microsoft.VisualBasic
Imports System
Imports BaseClasses
Imports BaseClasses.Data


Namespace Business
  
'  
' Base class for the TrainingRequestRecord business object.
' This class is intended to be a base class for every TrainingRequestRecord object in the application.
' Any logic that should be added to every TrainingRequestRecord should be added to this object.
' This object should not be modified.
'
Public Class BaseTrainingRequestRecord
  Inherits PrimaryKeyRecord
  
#Region "Class Constructors"

  ''' <summary>
  ''' Constructors are Protected, so only derived classes can create a record. Both pass the same
  ''' shared TableUtils to the base, cast to PrimaryKeyTable, so every record reads and writes
  ''' through one column set.
  ''' </summary>
  Protected Sub New()
    MyBase.New(TableUtils)
  End Sub


  ''' <summary>
  ''' This builds from an existing PrimaryKeyRecord but binds it to this class's own table. The
  ''' record and TableUtils must therefore describe the same columns.
  ''' </summary>
  Protected Sub New(ByVal record As PrimaryKeyRecord)
    MyBase.New(record, TableUtils)
  End Sub

#End Region

#Region "Data Access for Columns"

  
    ' Get ColumnValue of RequestID
    '
  Public Function GetRequestIDValue() As ColumnValue
    ' This returns the ColumnValue as stored, with no conversion. The Field variant below converts
    ' it to an Integer, so use this one when the caller needs the column value itself.
    return (Me.GetValue(TableUtils.RequestIDColumn))
  End Function
    ' 
    ' Get the value of the RequestID for RequestIDField
    '
  Public Function GetRequestIDFieldValue() As Integer
    ' ToInt32 already yields an Integer, so the CType changes nothing. The result matches the
    ' RequestID property.
    Return Me.GetValue(TableUtils.RequestIDColumn).ToInt32()
  End Function

  
    ' Get ColumnValue of EmployeeNo
    '
  Public Function GetEmployeeNoValue() As ColumnValue
    return (Me.GetValue(TableUtils.EmployeeNoColumn))
  End Function
    ' 
    ' Get the value of the EmployeeNo for EmployeeNoField
    '
  Public Function GetEmployeeNoFieldValue() As String
    Return Me.GetValue(TableUtils.EmployeeNoColumn).ToString()
  End Function

    ' 
    ' Set the value of the EmployeeNo for EmployeeNoField
    '
  Public Sub SetEmployeeNoFieldValue(ByVal val As ColumnValue)
    ' This stores the given ColumnValue as it is, so a caller can pass one taken from another
    ' record's Get...Value without converting it.
    Me.SetValue(val, TableUtils.EmployeeNoColumn)
  End Sub

    ' 
    ' Set the value of the EmployeeNo for EmployeeNoField
    '
  Public Sub SetEmployeeNoFieldValue(ByVal val As String)
    ' For a text column, the String is wrapped in a ColumnValue and stored as text, not passed
    ' through SetString.
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.EmployeeNoColumn)
  End Sub

  
    ' Get ColumnValue of RequestDate
    '
  Public Function GetRequestDateValue() As ColumnValue
    return (Me.GetValue(TableUtils.RequestDateColumn))
  End Function
    ' 
    ' Get the value of the RequestDate for RequestDateField
    '
  Public Function GetRequestDateFieldValue() As Date
    Return Me.GetValue(TableUtils.RequestDateColumn).ToDateTime()
  End Function

    ' 
    ' Set the value of the RequestDate for RequestDateField
    '
  Public Sub SetRequestDateFieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.RequestDateColumn)
  End Sub

    ' 
    ' Set the value of the RequestDate for RequestDateField
    '
  Public Sub SetRequestDateFieldValue(ByVal val As String)
     ' Unlike the String setters on text columns, this one passes the raw text to SetString rather
     ' than wrapping it in a ColumnValue. Any parse into a date is left to the base.
     Me.SetString(val, TableUtils.RequestDateColumn)
  End Sub

    ' 
    ' Set the value of the RequestDate for RequestDateField
    '
  Public Sub SetRequestDateFieldValue(ByVal val As Date)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.RequestDateColumn)
  End Sub

  
    ' Get ColumnValue of CourseCode
    '
  Public Function GetCourseCodeValue() As ColumnValue
    return (Me.GetValue(TableUtils.CourseCodeColumn))
  End Function
    ' 
    ' Get the value of the CourseCode for CourseCodeField
    '
  Public Function GetCourseCodeFieldValue() As String
    Return Me.GetValue(TableUtils.CourseCodeColumn).ToString()
  End Function

    ' 
    ' Set the value of the CourseCode for CourseCodeField
    '
  Public Sub SetCourseCodeFieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.CourseCodeColumn)
  End Sub

    ' 
    ' Set the value of the CourseCode for CourseCodeField
    '
  Public Sub SetCourseCodeFieldValue(ByVal val As String)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.CourseCodeColumn)
  End Sub

  
    ' Get ColumnValue of Instructor
    '
  Public Function GetInstructorValue() As ColumnValue
    return (Me.GetValue(TableUtils.InstructorColumn))
  End Function
    ' 
    ' Get the value of the Instructor for InstructorField
    '
  Public Function GetInstructorFieldValue() As String
    Return Me.GetValue(TableUtils.InstructorColumn).ToString()
  End Function

    ' 
    ' Set the value of the Instructor for InstructorField
    '
  Public Sub SetInstructorFieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.InstructorColumn)
  End Sub

    ' 
    ' Set the value of the Instructor for InstructorField
    '
  Public Sub SetInstructorFieldValue(ByVal val As String)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.InstructorColumn)
  End Sub

  
    ' Get ColumnValue of Location
    '
  Public Function GetLocationValue() As ColumnValue
    return (Me.GetValue(TableUtils.LocationColumn))
  End Function
    ' 
    ' Get the value of the Location for LocationField
    '
  Public Function GetLocationFieldValue() As String
    Return Me.GetValue(TableUtils.LocationColumn).ToString()
  End Function

    ' 
    ' Set the value of the Location for LocationField
    '
  Public Sub SetLocationFieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.LocationColumn)
  End Sub

    ' 
    ' Set the value of the Location for LocationField
    '
  Public Sub SetLocationFieldValue(ByVal val As String)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.LocationColumn)
  End Sub

  
    ' Get ColumnValue of TrainingTypeCode
    '
  Public Function GetTrainingTypeCodeValue() As ColumnValue
    return (Me.GetValue(TableUtils.TrainingTypeCodeColumn))
  End Function
    ' 
    ' Get the value of the TrainingTypeCode for TrainingTypeCodeField
    '
  Public Function GetTrainingTypeCodeFieldValue() As String
    Return Me.GetValue(TableUtils.TrainingTypeCodeColumn).ToString()
  End Function

    ' 
    ' Set the value of the TrainingTypeCode for TrainingTypeCodeField
    '
  Public Sub SetTrainingTypeCodeFieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.TrainingTypeCodeColumn)
  End Sub

    ' 
    ' Set the value of the TrainingTypeCode for TrainingTypeCodeField
    '
  Public Sub SetTrainingTypeCodeFieldValue(ByVal val As String)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.TrainingTypeCodeColumn)
  End Sub

  
    ' Get ColumnValue of ScheduledStartDate
    '
  Public Function GetScheduledStartDateValue() As ColumnValue
    return (Me.GetValue(TableUtils.ScheduledStartDateColumn))
  End Function
    ' 
    ' Get the value of the ScheduledStartDate for ScheduledStartDateField
    '
  Public Function GetScheduledStartDateFieldValue() As Date
    Return Me.GetValue(TableUtils.ScheduledStartDateColumn).ToDateTime()
  End Function

    ' 
    ' Set the value of the ScheduledStartDate for ScheduledStartDateField
    '
  Public Sub SetScheduledStartDateFieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.ScheduledStartDateColumn)
  End Sub

    ' 
    ' Set the value of the ScheduledStartDate for ScheduledStartDateField
    '
  Public Sub SetScheduledStartDateFieldValue(ByVal val As String)
     ' As with RequestDate, the text goes to SetString and no date is built here.
     Me.SetString(val, TableUtils.ScheduledStartDateColumn)
  End Sub

    ' 
    ' Set the value of the ScheduledStartDate for ScheduledStartDateField
    '
  Public Sub SetScheduledStartDateFieldValue(ByVal val As Date)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.ScheduledStartDateColumn)
  End Sub

  
    ' Get ColumnValue of ScheduledEndDate
    '
  Public Function GetScheduledEndDateValue() As ColumnValue
    return (Me.GetValue(TableUtils.ScheduledEndDateColumn))
  End Function
    ' 
    ' Get the value of the ScheduledEndDate for ScheduledEndDateField
    '
  Public Function GetScheduledEndDateFieldValue() As Date
    Return Me.GetValue(TableUtils.ScheduledEndDateColumn).ToDateTime()
  End Function

    ' 
    ' Set the value of the ScheduledEndDate for ScheduledEndDateField
    '
  Public Sub SetScheduledEndDateFieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.ScheduledEndDateColumn)
  End Sub

    ' 
    ' Set the value of the ScheduledEndDate for ScheduledEndDateField
    '
  Public Sub SetScheduledEndDateFieldValue(ByVal val As String)
     ' The text goes to SetString unparsed, and nothing here compares it with ScheduledStartDate.
     Me.SetString(val, TableUtils.ScheduledEndDateColumn)
  End Sub

    ' 
    ' Set the value of the ScheduledEndDate for ScheduledEndDateField
    '
  Public Sub SetScheduledEndDateFieldValue(ByVal val As Date)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.ScheduledEndDateColumn)
  End Sub

  
    ' Get ColumnValue of BudgetCost
    '
  Public Function GetBudgetCostValue() As ColumnValue
    return (Me.GetValue(TableUtils.BudgetCostColumn))
  End Function
    ' 
    ' Get the value of the BudgetCost for BudgetCostField
    '
  Public Function GetBudgetCostFieldValue() As Double
    ' Reads always come back as a Double, whichever overload stored the value. A Decimal such as
    ' 0.1 has no exact Double form, so it returns as the nearest Double.
    Return Me.GetValue(TableUtils.BudgetCostColumn).ToDouble()
  End Function

    ' 
    ' Set the value of the BudgetCost for BudgetCostField
    '
  Public Sub SetBudgetCostFieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.BudgetCostColumn)
  End Sub

    ' 
    ' Set the value of the BudgetCost for BudgetCostField
    '
  Public Sub SetBudgetCostFieldValue(ByVal val As String)
     ' Text for the numeric column goes to SetString unchanged. This class does not parse it, so
     ' any conversion is left to the base.
     Me.SetString(val, TableUtils.BudgetCostColumn)
  End Sub

    ' 
    ' Set the value of the BudgetCost for BudgetCostField
    '
  Public Sub SetBudgetCostFieldValue(ByVal val As Double)
    ' With Option Strict On, an Integer argument widens to Long, Double and Decimal. VB picks the
    ' Long overload as the most specific, not this one.
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.BudgetCostColumn)
  End Sub

    ' 
    ' Set the value of the BudgetCost for BudgetCostField
    '
  Public Sub SetBudgetCostFieldValue(ByVal val As Decimal)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.BudgetCostColumn)
  End Sub

    ' 
    ' Set the value of the BudgetCost for BudgetCostField
    '
  Public Sub SetBudgetCostFieldValue(ByVal val As Long)
    ' A Long above 2^53 (9,007,199,254,740,992) may not survive the Double getter exactly. For
    ' example, 9,007,199,254,740,993 reads back one lower.
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.BudgetCostColumn)
  End Sub

  
    ' Get ColumnValue of CourseNotes
    '
  Public Function GetCourseNotesValue() As ColumnValue
    return (Me.GetValue(TableUtils.CourseNotesColumn))
  End Function
    ' 
    ' Get the value of the CourseNotes for CourseNotesField
    '
  Public Function GetCourseNotesFieldValue() As String
    Return Me.GetValue(TableUtils.CourseNotesColumn).ToString()
  End Function

    ' 
    ' Set the value of the CourseNotes for CourseNotesField
    '
  Public Sub SetCourseNotesFieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.CourseNotesColumn)
  End Sub

    ' 
    ' Set the value of the CourseNotes for CourseNotesField
    '
  Public Sub SetCourseNotesFieldValue(ByVal val As String)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.CourseNotesColumn)
  End Sub

  
    ' Get ColumnValue of Approval1
    '
  Public Function GetApproval1Value() As ColumnValue
    ' Approval1 and Approval1Date are separate columns. Setting one never changes the other, so
    ' callers must set both when recording an approval.
    return (Me.GetValue(TableUtils.Approval1Column))
  End Function
    ' 
    ' Get the value of the Approval1 for Approval1Field
    '
  Public Function GetApproval1FieldValue() As String
    Return Me.GetValue(TableUtils.Approval1Column).ToString()
  End Function

    ' 
    ' Set the value of the Approval1 for Approval1Field
    '
  Public Sub SetApproval1FieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.Approval1Column)
  End Sub

    ' 
    ' Set the value of the Approval1 for Approval1Field
    '
  Public Sub SetApproval1FieldValue(ByVal val As String)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.Approval1Column)
  End Sub

  
    ' Get ColumnValue of Approval1Date
    '
  Public Function GetApproval1DateValue() As ColumnValue
    return (Me.GetValue(TableUtils.Approval1DateColumn))
  End Function
    ' 
    ' Get the value of the Approval1Date for Approval1DateField
    '
  Public Function GetApproval1DateFieldValue() As Date
    ' Date is System.DateTime, so the value carries no time zone from this class.
    Return Me.GetValue(TableUtils.Approval1DateColumn).ToDateTime()
  End Function

    ' 
    ' Set the value of the Approval1Date for Approval1DateField
    '
  Public Sub SetApproval1DateFieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.Approval1DateColumn)
  End Sub

    ' 
    ' Set the value of the Approval1Date for Approval1DateField
    '
  Public Sub SetApproval1DateFieldValue(ByVal val As String)
     ' The approval date text goes to SetString as given. This class does not parse it.
     Me.SetString(val, TableUtils.Approval1DateColumn)
  End Sub

    ' 
    ' Set the value of the Approval1Date for Approval1DateField
    '
  Public Sub SetApproval1DateFieldValue(ByVal val As Date)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.Approval1DateColumn)
  End Sub

  
    ' Get ColumnValue of Approval2
    '
  Public Function GetApproval2Value() As ColumnValue
    ' Approval2 is independent of Approval1. Nothing here requires the first approval before the
    ' second, or keeps either date in step.
    return (Me.GetValue(TableUtils.Approval2Column))
  End Function
    ' 
    ' Get the value of the Approval2 for Approval2Field
    '
  Public Function GetApproval2FieldValue() As String
    Return Me.GetValue(TableUtils.Approval2Column).ToString()
  End Function

    ' 
    ' Set the value of the Approval2 for Approval2Field
    '
  Public Sub SetApproval2FieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.Approval2Column)
  End Sub

    ' 
    ' Set the value of the Approval2 for Approval2Field
    '
  Public Sub SetApproval2FieldValue(ByVal val As String)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.Approval2Column)
  End Sub

  
    ' Get ColumnValue of Approval2Date
    '
  Public Function GetApproval2DateValue() As ColumnValue
    return (Me.GetValue(TableUtils.Approval2DateColumn))
  End Function
    ' 
    ' Get the value of the Approval2Date for Approval2DateField
    '
  Public Function GetApproval2DateFieldValue() As Date
    Return Me.GetValue(TableUtils.Approval2DateColumn).ToDateTime()
  End Function

    ' 
    ' Set the value of the Approval2Date for Approval2DateField
    '
  Public Sub SetApproval2DateFieldValue(ByVal val As ColumnValue)
    Me.SetValue(val, TableUtils.Approval2DateColumn)
  End Sub

    ' 
    ' Set the value of the Approval2Date for Approval2DateField
    '
  Public Sub SetApproval2DateFieldValue(ByVal val As String)
     Me.SetString(val, TableUtils.Approval2DateColumn)
  End Sub

    ' 
    ' Set the value of the Approval2Date for Approval2DateField
    '
  Public Sub SetApproval2DateFieldValue(ByVal val As Date)
    Dim c As ColumnValue = New ColumnValue(val)
    Me.SetValue(c, TableUtils.Approval2DateColumn)
  End Sub

#End Region
    
    ''' <summary>
    ''' RequestID has no setter here, and this class has no SetRequestIDFieldValue either. The key
    ''' can be read through this class but never assigned through it.
    ''' </summary>
    Public ReadOnly Property RequestID() As Integer
        Get
            Return Me.GetValue(TableUtils.RequestIDColumn).ToInt32()
        End Get
    End Property
    
    ''' <summary>
    ''' Each property repeats the matching Get/Set...FieldValue pair, but offers only the typed
    ''' setter and no String or ColumnValue form.
    ''' </summary>
    Public Property EmployeeNo() As String
        Get
            Return Me.GetValue(TableUtils.EmployeeNoColumn).ToString()
        End Get
        Set(ByVal Value As String)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.EmployeeNoColumn)
        End Set
    End Property
        
    Public Property RequestDate() As Date
        Get
            Return Me.GetValue(TableUtils.RequestDateColumn).ToDateTime()
        End Get
        Set(ByVal Value As Date)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.RequestDateColumn)
        End Set
    End Property
        
    Public Property CourseCode() As String
        Get
            Return Me.GetValue(TableUtils.CourseCodeColumn).ToString()
        End Get
        Set(ByVal Value As String)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.CourseCodeColumn)
        End Set
    End Property
        
    Public Property Instructor() As String
        Get
            Return Me.GetValue(TableUtils.InstructorColumn).ToString()
        End Get
        Set(ByVal Value As String)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.InstructorColumn)
        End Set
    End Property
        
    Public Property Location() As String
        Get
            Return Me.GetValue(TableUtils.LocationColumn).ToString()
        End Get
        Set(ByVal Value As String)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.LocationColumn)
        End Set
    End Property
        
    Public Property TrainingTypeCode() As String
        Get
            Return Me.GetValue(TableUtils.TrainingTypeCodeColumn).ToString()
        End Get
        Set(ByVal Value As String)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.TrainingTypeCodeColumn)
        End Set
    End Property
        
    ''' <summary>
    ''' The start and end dates are set independently. Nothing in this class checks that the start
    ''' comes before the end.
    ''' </summary>
    Public Property ScheduledStartDate() As Date
        Get
            Return Me.GetValue(TableUtils.ScheduledStartDateColumn).ToDateTime()
        End Get
        Set(ByVal Value As Date)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.ScheduledStartDateColumn)
        End Set
    End Property
        
    Public Property ScheduledEndDate() As Date
        Get
            Return Me.GetValue(TableUtils.ScheduledEndDateColumn).ToDateTime()
        End Get
        Set(ByVal Value As Date)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.ScheduledEndDateColumn)
        End Set
    End Property
        
    ''' <summary>
    ''' The property only accepts a Double. The Decimal and Long forms exist only as
    ''' SetBudgetCostFieldValue overloads.
    ''' </summary>
    Public Property BudgetCost() As Double
        Get
            Return Me.GetValue(TableUtils.BudgetCostColumn).ToDouble()
        End Get
        Set(ByVal Value As Double)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.BudgetCostColumn)
        End Set
    End Property
        
    ''' <summary>
    ''' Notes are stored through a ColumnValue like the other text columns, so any length limit is
    ''' set by the column definition, not here.
    ''' </summary>
    Public Property CourseNotes() As String
        Get
            Return Me.GetValue(TableUtils.CourseNotesColumn).ToString()
        End Get
        Set(ByVal Value As String)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.CourseNotesColumn)
        End Set
    End Property
        
    Public Property Approval1() As String
        Get
            Return Me.GetValue(TableUtils.Approval1Column).ToString()
        End Get
        Set(ByVal Value As String)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.Approval1Column)
        End Set
    End Property
        
    ''' <summary>
    ''' The setter always wraps a Date, so text for this column must go through
    ''' SetApproval1DateFieldValue(String).
    ''' </summary>
    Public Property Approval1Date() As Date
        Get
            Return Me.GetValue(TableUtils.Approval1DateColumn).ToDateTime()
        End Get
        Set(ByVal Value As Date)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.Approval1DateColumn)
        End Set
    End Property
        
    Public Property Approval2() As String
        Get
            Return Me.GetValue(TableUtils.Approval2Column).ToString()
        End Get
        Set(ByVal Value As String)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.Approval2Column)
        End Set
    End Property
        
    ''' <summary>
    ''' As with Approval1Date, only a Date can be assigned here, and setting it leaves Approval2
    ''' unchanged.
    ''' </summary>
    Public Property Approval2Date() As Date
        Get
            Return Me.GetValue(TableUtils.Approval2DateColumn).ToDateTime()
        End Get
        Set(ByVal Value As Date)
            Dim c As ColumnValue = New ColumnValue(Value)
            Me.SetValue(c, TableUtils.Approval2DateColumn)
        End Set
    End Property
        
    ''' <summary>
    ''' Every record shares this one table definition, since the field is Shared ReadOnly and set
    ''' once from TrainingRequestTable.Instance. Shared field initializers run before the first
    ''' instance is built, so the constructors can use it safely.
    ''' </summary>
    Public Shared ReadOnly TableUtils As TrainingRequestTable = TrainingRequestTable.Instance
    
End Class
End Namespace
