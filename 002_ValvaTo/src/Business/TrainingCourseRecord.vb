Imports System.Data
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.ComponentModel

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider

Namespace Business

	''' <summary>
    ''' The generated superclass for the <see cref="TrainingCourseRecord"></see> class.
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' This class is not intended to be instantiated directly.
    ''' </remarks>
	''' <seealso cref="TrainingCourseRecord"></seealso>

Public Class BaseTrainingCourseRecord
	Inherits PrimaryKeyRecord

	''' <summary>
	''' Protected, so only subclasses build records. The new record is bound to the TrainingCourse
	''' table through TableUtils.
	''' </summary>
	Protected Sub New()
		MyBase.New(TableUtils)
	End Sub

	''' <summary>
	''' Binds an existing PrimaryKeyRecord to this table's description. The base class decides what
	''' is taken from record.
	''' </summary>
	Protected Sub New(ByVal record As BaseClasses.Data.PrimaryKeyRecord)
		MyBase.New(record, TableUtils)
	End Sub

#Region "Convenience methods to get field names"

	''' <summary>
    ''' This function gets the Value object for the CourseCode field.
    ''' </summary>
    Public Function GetCourseCodeValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.CourseCodeColumn)
	End Function

	''' <summary>
    ''' This function returns the string representation for the CourseCode field.
    ''' </summary>
    Public Function GetCourseCodeFieldValue() As String
		' Returns only the text form of the column. Use GetCourseCodeValue to get the ColumnValue
		' itself.
		Return Me.GetValue(TableUtils.CourseCodeColumn).ToString()
	End Function

	''' <summary>
    ''' This function sets the Value object for the CourseCode field.
    ''' </summary>
	''' 
	Public Sub SetCourseCodeFieldValue(ByVal val As BaseClasses.Data.ColumnValue)
		Me.SetValue(val, TableUtils.CourseCodeColumn)
	End Sub

	''' <summary>
	''' This function sets the value of the CourseCode field.
	''' </summary>
	''' 
	Public Sub SetCourseCodeFieldValue(ByVal val As String)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.CourseCodeColumn)
	End Sub

	''' <summary>
    ''' This function gets the Value object for the CourseName field.
    ''' </summary>
    Public Function GetCourseNameValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.CourseNameColumn)
	End Function

	''' <summary>
    ''' This function returns the string representation for the CourseName field.
    ''' </summary>
    Public Function GetCourseNameFieldValue() As String
		Return Me.GetValue(TableUtils.CourseNameColumn).ToString()
	End Function

	''' <summary>
    ''' This function sets the Value object for the CourseName field.
    ''' </summary>
	''' 
	Public Sub SetCourseNameFieldValue(ByVal val As BaseClasses.Data.ColumnValue)
		Me.SetValue(val, TableUtils.CourseNameColumn)
	End Sub

	''' <summary>
	''' This function sets the value of the CourseName field.
	''' </summary>
	''' 
	Public Sub SetCourseNameFieldValue(ByVal val As String)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.CourseNameColumn)
	End Sub

	''' <summary>
    ''' This function gets the Value object for the CourseTypeCode field.
    ''' </summary>
    Public Function GetCourseTypeCodeValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.CourseTypeCodeColumn)
	End Function

	''' <summary>
    ''' This function returns the string representation for the CourseTypeCode field.
    ''' </summary>
    Public Function GetCourseTypeCodeFieldValue() As String
		Return Me.GetValue(TableUtils.CourseTypeCodeColumn).ToString()
	End Function

	''' <summary>
    ''' This function sets the Value object for the CourseTypeCode field.
    ''' </summary>
	''' 
	Public Sub SetCourseTypeCodeFieldValue(ByVal val As BaseClasses.Data.ColumnValue)
		Me.SetValue(val, TableUtils.CourseTypeCodeColumn)
	End Sub

	''' <summary>
	''' This function sets the value of the CourseTypeCode field.
	''' </summary>
	''' 
	Public Sub SetCourseTypeCodeFieldValue(ByVal val As String)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.CourseTypeCodeColumn)
	End Sub

	''' <summary>
    ''' This function gets the Value object for the Duration field.
    ''' </summary>
    Public Function GetDurationValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.DurationColumn)
	End Function

	''' <summary>
    ''' This function returns the value of the Duration field.
    ''' </summary>
    Public Function GetDurationFieldValue() As Double
		' Read as Double. To keep the exact stored value, use GetDurationValue.
		Return Me.GetValue(TableUtils.DurationColumn).ToDouble()
	End Function

	''' <summary>
    ''' This function sets the Value object for the Duration field.
    ''' </summary>
	''' 
	Public Sub SetDurationFieldValue(ByVal val As BaseClasses.Data.ColumnValue)
		Me.SetValue(val, TableUtils.DurationColumn)
	End Sub

	''' <summary>
	''' This function sets the value of the Duration field.
	''' </summary>
	''' 
	Public Sub SetDurationFieldValue(ByVal val As String)
		' Unlike the text fields, the String overload goes through SetString rather than wrapping
		' the text in a ColumnValue. Turning the text into the numeric Duration value is left to
		' SetString.
		Me.SetString(val, TableUtils.DurationColumn)
	End Sub


	''' <summary>
	''' Double, Decimal and Long overloads all wrap the value unchanged in a ColumnValue. Any
	''' conversion to the column's type happens in SetValue, not here.
	''' </summary>
	Public Sub SetDurationFieldValue(ByVal val As Double)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.DurationColumn)
	End Sub

	Public Sub SetDurationFieldValue(ByVal val As Decimal)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.DurationColumn)
	End Sub

	Public Sub SetDurationFieldValue(ByVal val As Long)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.DurationColumn)
	End Sub

	''' <summary>
    ''' This function gets the Value object for the RefStandard field.
    ''' </summary>
    Public Function GetRefStandardValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.RefStandardColumn)
	End Function

	''' <summary>
    ''' This function returns the string representation for the RefStandard field.
    ''' </summary>
    Public Function GetRefStandardFieldValue() As String
		Return Me.GetValue(TableUtils.RefStandardColumn).ToString()
	End Function

	''' <summary>
    ''' This function sets the Value object for the RefStandard field.
    ''' </summary>
	''' 
	Public Sub SetRefStandardFieldValue(ByVal val As BaseClasses.Data.ColumnValue)
		Me.SetValue(val, TableUtils.RefStandardColumn)
	End Sub

	''' <summary>
	''' This function sets the value of the RefStandard field.
	''' </summary>
	''' 
	Public Sub SetRefStandardFieldValue(ByVal val As String)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.RefStandardColumn)
	End Sub

	''' <summary>
    ''' This function gets the Value object for the TrainingGoals field.
    ''' </summary>
    Public Function GetTrainingGoalsValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.TrainingGoalsColumn)
	End Function

	''' <summary>
    ''' This function returns the string representation for the TrainingGoals field.
    ''' </summary>
    Public Function GetTrainingGoalsFieldValue() As String
		Return Me.GetValue(TableUtils.TrainingGoalsColumn).ToString()
	End Function

	''' <summary>
    ''' This function sets the Value object for the TrainingGoals field.
    ''' </summary>
	''' 
	Public Sub SetTrainingGoalsFieldValue(ByVal val As BaseClasses.Data.ColumnValue)
		Me.SetValue(val, TableUtils.TrainingGoalsColumn)
	End Sub

	''' <summary>
	''' This function sets the value of the TrainingGoals field.
	''' </summary>
	''' 
	Public Sub SetTrainingGoalsFieldValue(ByVal val As String)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.TrainingGoalsColumn)
	End Sub

	''' <summary>
    ''' This function gets the Value object for the Recertification field.
    ''' </summary>
    Public Function GetRecertificationValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.RecertificationColumn)
	End Function

	''' <summary>
    ''' This function returns the value of the Recertification field.
    ''' </summary>
    Public Function GetRecertificationFieldValue() As Int16
		' The getter returns Int16, but the setters accept Long, Double and Decimal. A stored
		' value outside -32768 to 32767, or with a fraction, such as 40000 or 1.5, cannot come
		' back unchanged as an Int16.
		Return Me.GetValue(TableUtils.RecertificationColumn).ToInt16()
	End Function

	''' <summary>
    ''' This function sets the Value object for the Recertification field.
    ''' </summary>
	''' 
	Public Sub SetRecertificationFieldValue(ByVal val As BaseClasses.Data.ColumnValue)
		Me.SetValue(val, TableUtils.RecertificationColumn)
	End Sub

	''' <summary>
	''' This function sets the value of the Recertification field.
	''' </summary>
	''' 
	Public Sub SetRecertificationFieldValue(ByVal val As String)
		' As with Duration, text for this numeric field goes through SetString, so its conversion
		' happens there.
		Me.SetString(val, TableUtils.RecertificationColumn)
	End Sub


	Public Sub SetRecertificationFieldValue(ByVal val As Double)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.RecertificationColumn)
	End Sub

	Public Sub SetRecertificationFieldValue(ByVal val As Decimal)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.RecertificationColumn)
	End Sub

	Public Sub SetRecertificationFieldValue(ByVal val As Long)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.RecertificationColumn)
	End Sub

	''' <summary>
    ''' This function gets the Value object for the Explanations field.
    ''' </summary>
    Public Function GetExplanationsValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.ExplanationsColumn)
	End Function

	''' <summary>
    ''' This function returns the string representation for the Explanations field.
    ''' </summary>
    Public Function GetExplanationsFieldValue() As String
		Return Me.GetValue(TableUtils.ExplanationsColumn).ToString()
	End Function

	''' <summary>
    ''' This function sets the Value object for the Explanations field.
    ''' </summary>
	''' 
	Public Sub SetExplanationsFieldValue(ByVal val As BaseClasses.Data.ColumnValue)
		Me.SetValue(val, TableUtils.ExplanationsColumn)
	End Sub

	''' <summary>
	''' This function sets the value of the Explanations field.
	''' </summary>
	''' 
	Public Sub SetExplanationsFieldValue(ByVal val As String)
		Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
		Me.SetValue(colVal, TableUtils.ExplanationsColumn)
	End Sub

    ''' <summary>
    ''' These properties read and write the same columns as the Get/Set*FieldValue methods, so the
    ''' two paths can be mixed on one record.
    ''' </summary>
    Public Property [CourseCode]() As String
		Get
			Return Me.GetValue(TableUtils.CourseCodeColumn).ToString()
		End Get
		Set(ByVal val As String)
			Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
			Me.SetValue(colVal, TableUtils.CourseCodeColumn)
		End Set
	End Property

    Public Property [CourseName]() As String
		Get
			Return Me.GetValue(TableUtils.CourseNameColumn).ToString()
		End Get
		Set(ByVal val As String)
			Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
			Me.SetValue(colVal, TableUtils.CourseNameColumn)
		End Set
	End Property

    Public Property [CourseTypeCode]() As String
		Get
			Return Me.GetValue(TableUtils.CourseTypeCodeColumn).ToString()
		End Get
		Set(ByVal val As String)
			Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
			Me.SetValue(colVal, TableUtils.CourseTypeCodeColumn)
		End Set
	End Property

    ''' <summary>
    ''' Only the Double setter is offered here. Decimal, Long and text input go through the
    ''' SetDurationFieldValue overloads.
    ''' </summary>
    Public Property [Duration]() As Double
		Get
			Return Me.GetValue(TableUtils.DurationColumn).ToDouble()
		End Get
		Set(ByVal val As Double)
			Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
			Me.SetValue(colVal, TableUtils.DurationColumn)
		End Set
	End Property

    Public Property [RefStandard]() As String
		Get
			Return Me.GetValue(TableUtils.RefStandardColumn).ToString()
		End Get
		Set(ByVal val As String)
			Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
			Me.SetValue(colVal, TableUtils.RefStandardColumn)
		End Set
	End Property

    Public Property [TrainingGoals]() As String
		Get
			Return Me.GetValue(TableUtils.TrainingGoalsColumn).ToString()
		End Get
		Set(ByVal val As String)
			Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
			Me.SetValue(colVal, TableUtils.TrainingGoalsColumn)
		End Set
	End Property

    ''' <summary>
    ''' The setter takes Int16, which is narrower than the Long, Double and Decimal overloads of
    ''' SetRecertificationFieldValue.
    ''' </summary>
    Public Property [Recertification]() As Int16
		Get
			Return Me.GetValue(TableUtils.RecertificationColumn).ToInt16()
		End Get
		Set(ByVal val As Int16)
			Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
			Me.SetValue(colVal, TableUtils.RecertificationColumn)
		End Set
	End Property

    Public Property [Explanations]() As String
		Get
			Return Me.GetValue(TableUtils.ExplanationsColumn).ToString()
		End Get
		Set(ByVal val As String)
			Dim colVal As BaseClasses.Data.ColumnValue = New BaseClasses.Data.ColumnValue(val)
			Me.SetValue(colVal, TableUtils.ExplanationsColumn)
		End Set
	End Property

#End Region

	''' <summary>
	''' Every record shares this one table description. Both constructors and every accessor read
	''' it, and a shared field is set before any instance exists, so it is never Nothing inside
	''' these members.
	''' </summary>
	Public Shared ReadOnly TableUtils As TrainingCourseTable = TrainingCourseTable.Instance

End Class


''' <summary>
''' The base class has only protected constructors, so this is the type code should create.
''' </summary>
<Serializable()> _
Public Class TrainingCourseRecord
	Inherits BaseTrainingCourseRecord

	''' <summary>
	''' Creates a new, empty record bound to the TrainingCourse table.
	''' </summary>
	Public Sub New()
		MyBase.New()
	End Sub

End Class


End Namespace
