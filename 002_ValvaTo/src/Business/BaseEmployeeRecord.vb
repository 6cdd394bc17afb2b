Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports BaseClasses
Imports BaseClasses.Client
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider
Imports BaseClasses.Util

Imports ValvaTo.Business
Namespace Business

''' <summary>
''' The generated superclass for the <see cref="EmployeeRecord"></see> class.
''' </summary>
''' <remarks>
''' This class is not intended to be instantiated directly.  To obtain an instance of this class, 
''' use the methods of the <see cref="EmployeeTable"></see> class.
''' </remarks>
''' <seealso cref="EmployeeTable"></seealso>

Public Class BaseEmployeeRecord
	Inherits PrimaryKeyRecord
	
	''' <summary>
	''' Shared and ReadOnly: one EmployeeTable instance backs every record, and every column
	''' reference below is taken from it, so all records read and write through the same column
	''' definitions.
	''' </summary>
	Shared Public ReadOnly TableUtils As EmployeeTable = EmployeeTable.Instance

	#Region "Constructors"
	
	''' <summary>
	''' Protected, so instances come only from subclasses. The table is handed to the base
	''' constructor so the record is bound to the employee columns from the start.
	''' </summary>
	Protected Sub New()
		' Shared fields are initialized before the first instance is created, so TableUtils
		' already holds EmployeeTable.Instance when this call hands it on. Every record built
		' through here shares that one table object and its column definitions.
		MyBase.New(TableUtils)
	End Sub
	
	''' <summary>
	''' Builds this record from an existing PrimaryKeyRecord, still bound to the employee table's
	''' columns.
	''' </summary>
	Protected Sub New(ByVal [record] As PrimaryKeyRecord)
		' The source record and the shared table both go to the base constructor, which decides
		' what is carried over from the source. This class makes no Nothing check on the argument.
		MyBase.New([record], TableUtils)
	End Sub

	#End Region
	
	

	#Region "Convenience methods to get/set values of fields"
	
	
	''' <summary>
	''' Each field has three forms. Get...Value returns the raw ColumnValue, Get...FieldValue
	''' converts it to a .NET type, and the Set overloads accept a ColumnValue, text or a typed
	''' value. The matching property further down uses the same column, so both routes see the same
	''' stored value.
	''' </summary>
	Public Function GetEmployeeNoValue() As BaseClasses.Data.ColumnValue
		' Returns what GetValue yields for the column with no conversion. It is the only form of
		' the employee number that keeps the ColumnValue itself rather than its text.
		Return Me.GetValue(TableUtils.EmployeeNoColumn)
	End Function
	
	
	
	''' <summary>
	''' Converts through ToString, so callers always receive the text form rather than the
	''' ColumnValue itself.
	''' </summary>
	Public Function GetEmployeeNoFieldValue() As String
		' The text comes only from the ColumnValue's ToString. How an unset value reads as text is
		' therefore decided by ColumnValue, not by this class.
		Return Me.GetValue(TableUtils.EmployeeNoColumn).ToString()
	End Function
	
	
	
	''' <summary>
	''' The caller's ColumnValue goes straight to SetValue without being wrapped, so whatever it
	''' holds reaches the column unconverted.
	''' </summary>
	Public Sub SetEmployeeNoFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		' SetValue takes the value first and the column second. Every setter in this class passes
		' its arguments in that order.
		Me.SetValue(val, TableUtils.EmployeeNoColumn)
	End Sub
	
	
	Public Sub SetEmployeeNoFieldValue(ByVal val As String)	
		
		' A new ColumnValue is built on each call. The string is not trimmed or checked here, so
		' an empty string or Nothing is passed on as given.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		' The EmployeeNo property's setter makes the same two calls. A value written here is what
		' the property returns on its next read, and the other way round.
		Me.SetValue(colValue, TableUtils.EmployeeNoColumn)
	End Sub
	
	
	Public Function GetFullNameValue() As BaseClasses.Data.ColumnValue
		' The full name follows the same three-form pattern as the employee number, and the
		' FullName property further down reads this same column.
		Return Me.GetValue(TableUtils.FullNameColumn)
	End Function
	
	
	
	Public Function GetFullNameFieldValue() As String
		' No trimming, casing or length limit is applied on the way out. The result is exactly the
		' ColumnValue's ToString.
		Return Me.GetValue(TableUtils.FullNameColumn).ToString()
	End Function
	
	
	
	Public Sub SetFullNameFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		' The caller's ColumnValue is handed on unchanged, as with every ColumnValue overload in
		' this class.
		Me.SetValue(val, TableUtils.FullNameColumn)
	End Sub
	
	
	Public Sub SetFullNameFieldValue(ByVal val As String)	
		
		' Text columns wrap the string in a ColumnValue themselves. Only the three date columns
		' and CurrentPositionID send their String overloads through SetString instead.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		' A later GetFullNameFieldValue or FullName read returns this value through ToString.
		Me.SetValue(colValue, TableUtils.FullNameColumn)
	End Sub
	
	
	''' <summary>
	''' Gives the stored hire start value before ToDateTime runs. The typed getter and the
	''' HireStartDate property both apply that conversion to this same value.
	''' </summary>
	Public Function GetHireStartDateValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.HireStartDateColumn)
	End Function
	
	
	
	''' <summary>
	''' DateTime is a value type, so this never returns Nothing. For an empty column, callers get
	''' whatever ToDateTime produces. GetHireStartDateValue returns the raw ColumnValue when that
	''' difference matters.
	''' </summary>
	Public Function GetHireStartDateFieldValue() As System.DateTime
		' ToDateTime runs on every read and this class caches nothing, so a change made through
		' any setter or the property shows on the next call.
		Return Me.GetValue(TableUtils.HireStartDateColumn).ToDateTime()
	End Function
	
	
	
	''' <summary>
	''' Of the three overloads for this column, only this one can write content that is neither a
	''' DateTime nor text handed to SetString.
	''' </summary>
	Public Sub SetHireStartDateFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.HireStartDateColumn)
	End Sub
	
	
	''' <summary>
	''' Text goes to SetString with the column rather than into a new ColumnValue, so turning the
	''' string into a date is left to that call. The String overloads of the text fields wrap the
	''' string directly instead.
	''' </summary>
	Public Sub SetHireStartDateFieldValue(ByVal val As String)	
		Me.SetString(val, TableUtils.HireStartDateColumn)
	End Sub
	
	
	''' <summary>
	''' A DateTime is a value type, so this overload always passes an actual date. The ColumnValue
	''' overload is the route for anything else.
	''' </summary>
	Public Sub SetHireStartDateFieldValue(ByVal val As System.DateTime)	
		
		' Here the ColumnValue constructor receives a DateTime, whereas the String overload above
		' never builds a ColumnValue itself.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		' This is the same SetValue call the HireStartDate property's setter makes, so both leave
		' the column in the same state for the same DateTime.
		Me.SetValue(colValue, TableUtils.HireStartDateColumn)
	End Sub
	
	
	''' <summary>
	''' Raw value of the hire end date column. Read it when the stored content matters more than its
	''' DateTime conversion.
	''' </summary>
	Public Function GetHireEndDateValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.HireEndDateColumn)
	End Function
	
	
	
	''' <summary>
	''' Same as the start date: the result is always a DateTime. No check here ties HireEndDate to
	''' HireStartDate.
	''' </summary>
	Public Function GetHireEndDateFieldValue() As System.DateTime
		' Start and end dates are read independently, so a caller comparing them has to call both
		' getters and compare the two DateTime results itself.
		Return Me.GetValue(TableUtils.HireEndDateColumn).ToDateTime()
	End Function
	
	
	
	''' <summary>
	''' Stores the caller's ColumnValue unchanged, like the matching start date overload.
	''' </summary>
	Public Sub SetHireEndDateFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.HireEndDateColumn)
	End Sub
	
	
	''' <summary>
	''' The text is handed to SetString as with the start date. Nothing here compares it with the
	''' start date.
	''' </summary>
	Public Sub SetHireEndDateFieldValue(ByVal val As String)	
		Me.SetString(val, TableUtils.HireEndDateColumn)
	End Sub
	
	
	Public Sub SetHireEndDateFieldValue(ByVal val As System.DateTime)	
		
		' Builds a fresh ColumnValue from the DateTime on each call, the same way the HireEndDate
		' property setter does.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.HireEndDateColumn)
	End Sub
	
	
	Public Function GetSocialSecurityNoValue() As BaseClasses.Data.ColumnValue
		' Unconverted value of the SocialSecurityNo column. The text getter and the
		' SocialSecurityNo property both apply ToString to this same value.
		Return Me.GetValue(TableUtils.SocialSecurityNoColumn)
	End Function
	
	
	
	Public Function GetSocialSecurityNoFieldValue() As String
		' The text is returned as ToString gives it, with no separators or formatting added or
		' removed by this class.
		Return Me.GetValue(TableUtils.SocialSecurityNoColumn).ToString()
	End Function
	
	
	
	Public Sub SetSocialSecurityNoFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.SocialSecurityNoColumn)
	End Sub
	
	
	Public Sub SetSocialSecurityNoFieldValue(ByVal val As String)	
		
		' The string is wrapped without any format or length check, so whatever text the caller
		' supplies reaches SetValue.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.SocialSecurityNoColumn)
	End Sub
	
	
	Public Function GetDriverLicenseNoValue() As BaseClasses.Data.ColumnValue
		' The driver licence number is a plain text column with the same ColumnValue-in,
		' ColumnValue-out pattern as the other text fields.
		Return Me.GetValue(TableUtils.DriverLicenseNoColumn)
	End Function
	
	
	
	Public Function GetDriverLicenseNoFieldValue() As String
		Return Me.GetValue(TableUtils.DriverLicenseNoColumn).ToString()
	End Function
	
	
	
	Public Sub SetDriverLicenseNoFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.DriverLicenseNoColumn)
	End Sub
	
	
	Public Sub SetDriverLicenseNoFieldValue(ByVal val As String)	
		
		' No pattern check is made on the number before it is wrapped and stored.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.DriverLicenseNoColumn)
	End Sub
	
	
	Public Function GetHealthCareNoValue() As BaseClasses.Data.ColumnValue
		' Raw value of the HealthCareNo column, returned as GetValue yields it.
		Return Me.GetValue(TableUtils.HealthCareNoColumn)
	End Function
	
	
	
	Public Function GetHealthCareNoFieldValue() As String
		Return Me.GetValue(TableUtils.HealthCareNoColumn).ToString()
	End Function
	
	
	
	Public Sub SetHealthCareNoFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.HealthCareNoColumn)
	End Sub
	
	
	Public Sub SetHealthCareNoFieldValue(ByVal val As String)	
		
		' Wrapped as given. Two records holding the same number are not detected here, because no
		' lookup across records happens in this class.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.HealthCareNoColumn)
	End Sub
	
	
	Public Function GetGroupCodeValue() As BaseClasses.Data.ColumnValue
		' GroupCode is stored as text, and this class does not compare it against any list of
		' known codes.
		Return Me.GetValue(TableUtils.GroupCodeColumn)
	End Function
	
	
	
	Public Function GetGroupCodeFieldValue() As String
		Return Me.GetValue(TableUtils.GroupCodeColumn).ToString()
	End Function
	
	
	
	Public Sub SetGroupCodeFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.GroupCodeColumn)
	End Sub
	
	
	Public Sub SetGroupCodeFieldValue(ByVal val As String)	
		
		' Any string is accepted, including one that matches no existing group.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.GroupCodeColumn)
	End Sub
	
	
	Public Function GetCurrentPositionIDValue() As BaseClasses.Data.ColumnValue
		' Shows the value as stored, for example a Double 2.5 or a Long 40000 written through the
		' wider overloads, before ToInt16 narrows it in the typed getter.
		Return Me.GetValue(TableUtils.CurrentPositionIDColumn)
	End Function
	
	
	
	''' <summary>
	''' Reads through ToInt16, so callers get a Short however the value was set, including through
	''' the Double, Decimal or Long overloads.
	''' </summary>
	Public Function GetCurrentPositionIDFieldValue() As Short
		' ToInt16 runs on every read. What a stored fraction or a value outside -32768 to 32767
		' turns into is decided by that method.
		Return Me.GetValue(TableUtils.CurrentPositionIDColumn).ToInt16()
	End Function
	
	
	
	Public Sub SetCurrentPositionIDFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		' A ColumnValue of any content is stored unchecked, so this route can also put a
		' non-integer or out-of-range value into the column.
		Me.SetValue(val, TableUtils.CurrentPositionIDColumn)
	End Sub
	
	
	''' <summary>
	''' As with the date columns, the text goes to SetString with the column. Turning it into a
	''' number is left to that call.
	''' </summary>
	Public Sub SetCurrentPositionIDFieldValue(ByVal val As String)	
		Me.SetString(val, TableUtils.CurrentPositionIDColumn)
	End Sub
	
	
	''' <summary>
	''' No range or rounding check is made here. A Double such as 2.5 is wrapped as given, yet both
	''' readers of this column return it through ToInt16 as a Short, whose range is -32768 to 32767.
	''' </summary>
	Public Sub SetCurrentPositionIDFieldValue(ByVal val As Double)	
		
		' The ColumnValue constructor receives the Double itself, not a Short, so the value keeps
		' the type the caller passed until a reader converts it.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		
		Me.SetValue(colValue, TableUtils.CurrentPositionIDColumn)
	End Sub
	
	
	''' <summary>
	''' As with the Double overload, the Decimal is stored unchecked, so a fraction or a value
	''' beyond the Short range reaches the column as is.
	''' </summary>
	Public Sub SetCurrentPositionIDFieldValue(ByVal val As Decimal)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		
		' Same SetValue call as the Double and Long overloads. Only the type given to the
		' ColumnValue constructor differs among them.
		Me.SetValue(colValue, TableUtils.CurrentPositionIDColumn)
	End Sub
	
	
	''' <summary>
	''' The Long overload also skips any narrowing to Short. A value such as 40000 is wrapped even
	''' though the getters for this column return Short.
	''' </summary>
	Public Sub SetCurrentPositionIDFieldValue(ByVal val As Long)	
		
		' A Long such as 5 fits the Short readers and reads back as 5. A Long outside -32768 to
		' 32767 reaches the column just the same.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		
		Me.SetValue(colValue, TableUtils.CurrentPositionIDColumn)
	End Sub
	
	
	Public Function GetWageTypeValue() As BaseClasses.Data.ColumnValue
		' WageType is a text column. Unlike CurrentPositionID, it has no numeric overloads and no
		' numeric getter.
		Return Me.GetValue(TableUtils.WageTypeColumn)
	End Function
	
	
	
	Public Function GetWageTypeFieldValue() As String
		Return Me.GetValue(TableUtils.WageTypeColumn).ToString()
	End Function
	
	
	
	Public Sub SetWageTypeFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.WageTypeColumn)
	End Sub
	
	
	Public Sub SetWageTypeFieldValue(ByVal val As String)	
		
		' The wage type string is wrapped without being checked against any set of allowed values.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.WageTypeColumn)
	End Sub
	
	
	Public Function GetDepartmentCodeValue() As BaseClasses.Data.ColumnValue
		' Raw value of the department code column, returned unconverted.
		Return Me.GetValue(TableUtils.DepartmentCodeColumn)
	End Function
	
	
	
	Public Function GetDepartmentCodeFieldValue() As String
		Return Me.GetValue(TableUtils.DepartmentCodeColumn).ToString()
	End Function
	
	
	
	Public Sub SetDepartmentCodeFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.DepartmentCodeColumn)
	End Sub
	
	
	Public Sub SetDepartmentCodeFieldValue(ByVal val As String)	
		
		' Like GroupCode, the department code is free text here, with no lookup against other
		' tables made by this class.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.DepartmentCodeColumn)
	End Sub
	
	
	Public Function GetNotesValue() As BaseClasses.Data.ColumnValue
		' Notes is free text. No length limit is applied anywhere in this class, on read or write.
		Return Me.GetValue(TableUtils.NotesColumn)
	End Function
	
	
	
	Public Function GetNotesFieldValue() As String
		Return Me.GetValue(TableUtils.NotesColumn).ToString()
	End Function
	
	
	
	Public Sub SetNotesFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.NotesColumn)
	End Sub
	
	
	Public Sub SetNotesFieldValue(ByVal val As String)	
		
		' Long or multi-line text is wrapped exactly as passed, including line breaks.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.NotesColumn)
	End Sub
	
	
	Public Function GetMaritalStatusValue() As BaseClasses.Data.ColumnValue
		' Marital status is held as a string, and this class does not restrict it to a fixed set
		' of values.
		Return Me.GetValue(TableUtils.MaritalStatusColumn)
	End Function
	
	
	
	Public Function GetMaritalStatusFieldValue() As String
		Return Me.GetValue(TableUtils.MaritalStatusColumn).ToString()
	End Function
	
	
	
	Public Sub SetMaritalStatusFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.MaritalStatusColumn)
	End Sub
	
	
	Public Sub SetMaritalStatusFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.MaritalStatusColumn)
	End Sub
	
	
	''' <summary>
	''' Gender is also plain text with no fixed value set enforced here, so any string passes
	''' through both the method and the property.
	''' </summary>
	Public Function GetGenderValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.GenderColumn)
	End Function
	
	
	
	Public Function GetGenderFieldValue() As String
		Return Me.GetValue(TableUtils.GenderColumn).ToString()
	End Function
	
	
	
	Public Sub SetGenderFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.GenderColumn)
	End Sub
	
	
	Public Sub SetGenderFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.GenderColumn)
	End Sub
	
	
	''' <summary>
	''' The blood type column is another unrestricted text column, returned unconverted by this
	''' accessor.
	''' </summary>
	Public Function GetBloodTypeValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.BloodTypeColumn)
	End Function
	
	
	
	Public Function GetBloodTypeFieldValue() As String
		Return Me.GetValue(TableUtils.BloodTypeColumn).ToString()
	End Function
	
	
	
	Public Sub SetBloodTypeFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.BloodTypeColumn)
	End Sub
	
	
	Public Sub SetBloodTypeFieldValue(ByVal val As String)	
		
		' The string is stored as passed, without case normalization, so differing spellings of
		' the same value stay distinct.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.BloodTypeColumn)
	End Sub
	
	
	Public Function GetBirthDateValue() As BaseClasses.Data.ColumnValue
		' Raw birth date value, before the ToDateTime conversion the typed getter and the
		' BirthDate property both apply.
		Return Me.GetValue(TableUtils.BirthDateColumn)
	End Function
	
	
	
	''' <summary>
	''' Always returns a DateTime, so an unset birth date is not told apart here. Read
	''' GetBirthDateValue for the raw ColumnValue.
	''' </summary>
	Public Function GetBirthDateFieldValue() As System.DateTime
		Return Me.GetValue(TableUtils.BirthDateColumn).ToDateTime()
	End Function
	
	
	
	Public Sub SetBirthDateFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		' The ColumnValue overload is the only setter for this column that can write something
		' other than a DateTime or text handed to SetString.
		Me.SetValue(val, TableUtils.BirthDateColumn)
	End Sub
	
	
	''' <summary>
	''' The text is handed to SetString, so parsing the date is left to that call rather than done
	''' here.
	''' </summary>
	Public Sub SetBirthDateFieldValue(ByVal val As String)	
		Me.SetString(val, TableUtils.BirthDateColumn)
	End Sub
	
	
	''' <summary>
	''' A birth date is not checked against the hire dates or the current date anywhere in this
	''' class.
	''' </summary>
	Public Sub SetBirthDateFieldValue(ByVal val As System.DateTime)	
		
		' A fresh ColumnValue wraps the DateTime, matching what the BirthDate property setter
		' does.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.BirthDateColumn)
	End Sub
	
	
	Public Function GetHobbysValue() As BaseClasses.Data.ColumnValue
		' Raw value of the Hobbys column, a free text field like Notes.
		Return Me.GetValue(TableUtils.HobbysColumn)
	End Function
	
	
	
	Public Function GetHobbysFieldValue() As String
		Return Me.GetValue(TableUtils.HobbysColumn).ToString()
	End Function
	
	
	
	Public Sub SetHobbysFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.HobbysColumn)
	End Sub
	
	
	Public Sub SetHobbysFieldValue(ByVal val As String)	
		
		' Wrapped without trimming, so leading or trailing spaces are stored as given.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.HobbysColumn)
	End Sub
	
	
	Public Function GetStreetValue() As BaseClasses.Data.ColumnValue
		' The address is split into separate text columns (street, apartment, city, state,
		' country, zip). Each is read and written on its own, with nothing tying them together.
		Return Me.GetValue(TableUtils.StreetColumn)
	End Function
	
	
	
	Public Function GetStreetFieldValue() As String
		Return Me.GetValue(TableUtils.StreetColumn).ToString()
	End Function
	
	
	
	Public Sub SetStreetFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.StreetColumn)
	End Sub
	
	
	Public Sub SetStreetFieldValue(ByVal val As String)	
		
		' Only this one column is set. The other address parts keep their current values.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.StreetColumn)
	End Sub
	
	
	Public Function GetApartmentValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.ApartmentColumn)
	End Function
	
	
	
	Public Function GetApartmentFieldValue() As String
		' Apartment is text, so a value such as 4B is kept as written.
		Return Me.GetValue(TableUtils.ApartmentColumn).ToString()
	End Function
	
	
	
	Public Sub SetApartmentFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.ApartmentColumn)
	End Sub
	
	
	Public Sub SetApartmentFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.ApartmentColumn)
	End Sub
	
	
	Public Function GetCityValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.CityColumn)
	End Function
	
	
	
	Public Function GetCityFieldValue() As String
		' Returns the city text through ToString, with no casing applied.
		Return Me.GetValue(TableUtils.CityColumn).ToString()
	End Function
	
	
	
	Public Sub SetCityFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.CityColumn)
	End Sub
	
	
	Public Sub SetCityFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.CityColumn)
	End Sub
	
	
	Public Function GetStateValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.StateColumn)
	End Function
	
	
	
	Public Function GetStateFieldValue() As String
		' State is free text. No list of states or codes is consulted here.
		Return Me.GetValue(TableUtils.StateColumn).ToString()
	End Function
	
	
	
	Public Sub SetStateFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.StateColumn)
	End Sub
	
	
	Public Sub SetStateFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.StateColumn)
	End Sub
	
	
	Public Function GetCountryValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.CountryColumn)
	End Function
	
	
	
	Public Function GetCountryFieldValue() As String
		' The country text is returned as stored.
		Return Me.GetValue(TableUtils.CountryColumn).ToString()
	End Function
	
	
	
	Public Sub SetCountryFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.CountryColumn)
	End Sub
	
	
	Public Sub SetCountryFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.CountryColumn)
	End Sub
	
	
	Public Function GetZipValue() As BaseClasses.Data.ColumnValue
		' Zip is a String column, so a value such as 01234 keeps its leading zero on the way in
		' and out, which a numeric type would drop.
		Return Me.GetValue(TableUtils.ZipColumn)
	End Function
	
	
	
	Public Function GetZipFieldValue() As String
		Return Me.GetValue(TableUtils.ZipColumn).ToString()
	End Function
	
	
	
	Public Sub SetZipFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.ZipColumn)
	End Sub
	
	
	Public Sub SetZipFieldValue(ByVal val As String)	
		
		' Wrapped as given, with no postal format check for any country.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.ZipColumn)
	End Sub
	
	
	Public Function GetOfficePhoneValue() As BaseClasses.Data.ColumnValue
		' The phone numbers are all text columns, so punctuation, spaces and plus signs are stored
		' as the caller wrote them.
		Return Me.GetValue(TableUtils.OfficePhoneColumn)
	End Function
	
	
	
	Public Function GetOfficePhoneFieldValue() As String
		Return Me.GetValue(TableUtils.OfficePhoneColumn).ToString()
	End Function
	
	
	
	Public Sub SetOfficePhoneFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.OfficePhoneColumn)
	End Sub
	
	
	Public Sub SetOfficePhoneFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.OfficePhoneColumn)
	End Sub
	
	
	Public Function GetPhoneExtValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.PhoneExtColumn)
	End Function
	
	
	
	Public Function GetPhoneExtFieldValue() As String
		' PhoneExt is text too. An extension such as 012 keeps its leading zero, unlike the
		' numeric CurrentPositionID column.
		Return Me.GetValue(TableUtils.PhoneExtColumn).ToString()
	End Function
	
	
	
	Public Sub SetPhoneExtFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.PhoneExtColumn)
	End Sub
	
	
	Public Sub SetPhoneExtFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.PhoneExtColumn)
	End Sub
	
	
	Public Function GetHomePhoneValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.HomePhoneColumn)
	End Function
	
	
	
	Public Function GetHomePhoneFieldValue() As String
		Return Me.GetValue(TableUtils.HomePhoneColumn).ToString()
	End Function
	
	
	
	Public Sub SetHomePhoneFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.HomePhoneColumn)
	End Sub
	
	
	Public Sub SetHomePhoneFieldValue(ByVal val As String)	
		
		' Home, office and cell numbers are separate columns. Setting one leaves the other two
		' untouched.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.HomePhoneColumn)
	End Sub
	
	
	Public Function GetCellPhoneValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.CellPhoneColumn)
	End Function
	
	
	
	Public Function GetCellPhoneFieldValue() As String
		Return Me.GetValue(TableUtils.CellPhoneColumn).ToString()
	End Function
	
	
	
	Public Sub SetCellPhoneFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.CellPhoneColumn)
	End Sub
	
	
	Public Sub SetCellPhoneFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.CellPhoneColumn)
	End Sub
	
	
	Public Function GetEMailValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.EMailColumn)
	End Function
	
	
	
	Public Function GetEMailFieldValue() As String
		' EMail is returned as plain text. No address format is checked anywhere in this class.
		Return Me.GetValue(TableUtils.EMailColumn).ToString()
	End Function
	
	
	
	Public Sub SetEMailFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.EMailColumn)
	End Sub
	
	
	Public Sub SetEMailFieldValue(ByVal val As String)	
		
		' Any string, well formed or not, is wrapped and stored.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.EMailColumn)
	End Sub
	
	
	Public Function GetPersonalWebPageValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.PersonalWebPageColumn)
	End Function
	
	
	
	Public Function GetPersonalWebPageFieldValue() As String
		' The web page value is plain text and is not parsed as a URI here.
		Return Me.GetValue(TableUtils.PersonalWebPageColumn).ToString()
	End Function
	
	
	
	Public Sub SetPersonalWebPageFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.PersonalWebPageColumn)
	End Sub
	
	
	Public Sub SetPersonalWebPageFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.PersonalWebPageColumn)
	End Sub
	
	
	Public Function GetEmergencyContactNameValue() As BaseClasses.Data.ColumnValue
		' The emergency contact fields are free text columns set independently of one another.
		Return Me.GetValue(TableUtils.EmergencyContactNameColumn)
	End Function
	
	
	
	Public Function GetEmergencyContactNameFieldValue() As String
		Return Me.GetValue(TableUtils.EmergencyContactNameColumn).ToString()
	End Function
	
	
	
	Public Sub SetEmergencyContactNameFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.EmergencyContactNameColumn)
	End Sub
	
	
	Public Sub SetEmergencyContactNameFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.EmergencyContactNameColumn)
	End Sub
	
	
	Public Function GetEmergencyPhone1Value() As BaseClasses.Data.ColumnValue
		' EmergencyPhone1 and EmergencyPhone2 are distinct columns. Nothing here requires the
		' first to be filled before the second.
		Return Me.GetValue(TableUtils.EmergencyPhone1Column)
	End Function
	
	
	
	Public Function GetEmergencyPhone1FieldValue() As String
		Return Me.GetValue(TableUtils.EmergencyPhone1Column).ToString()
	End Function
	
	
	
	Public Sub SetEmergencyPhone1FieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.EmergencyPhone1Column)
	End Sub
	
	
	Public Sub SetEmergencyPhone1FieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.EmergencyPhone1Column)
	End Sub
	
	
	Public Function GetEmergencyPhone2Value() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.EmergencyPhone2Column)
	End Function
	
	
	
	Public Function GetEmergencyPhone2FieldValue() As String
		Return Me.GetValue(TableUtils.EmergencyPhone2Column).ToString()
	End Function
	
	
	
	Public Sub SetEmergencyPhone2FieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.EmergencyPhone2Column)
	End Sub
	
	
	Public Sub SetEmergencyPhone2FieldValue(ByVal val As String)	
		
		' Writing the second emergency phone does not read or change the first.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.EmergencyPhone2Column)
	End Sub
	
	
	Public Function GetEmergencyNoteValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.EmergencyNoteColumn)
	End Function
	
	
	
	Public Function GetEmergencyNoteFieldValue() As String
		' Returns the emergency note text through ToString, as with Notes.
		Return Me.GetValue(TableUtils.EmergencyNoteColumn).ToString()
	End Function
	
	
	
	Public Sub SetEmergencyNoteFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.EmergencyNoteColumn)
	End Sub
	
	
	Public Sub SetEmergencyNoteFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.EmergencyNoteColumn)
	End Sub
	
	
	Public Function GetExplanation1Value() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.Explanation1Column)
	End Function
	
	
	
	Public Function GetExplanation1FieldValue() As String
		' Explanation1 and Explanation2 are separate free text columns with identical handling.
		Return Me.GetValue(TableUtils.Explanation1Column).ToString()
	End Function
	
	
	
	Public Sub SetExplanation1FieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.Explanation1Column)
	End Sub
	
	
	Public Sub SetExplanation1FieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.Explanation1Column)
	End Sub
	
	
	Public Function GetExplanation2Value() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.Explanation2Column)
	End Function
	
	
	
	Public Function GetExplanation2FieldValue() As String
		Return Me.GetValue(TableUtils.Explanation2Column).ToString()
	End Function
	
	
	
	Public Sub SetExplanation2FieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.Explanation2Column)
	End Sub
	
	
	Public Sub SetExplanation2FieldValue(ByVal val As String)	
		
		' No length limit is applied to the explanation text before it is wrapped.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.Explanation2Column)
	End Sub
	
	
	Public Function GetMedicalInformationValue() As BaseClasses.Data.ColumnValue
		' MedicalInformation is free text returned unconverted. This class gives it no structure.
		Return Me.GetValue(TableUtils.MedicalInformationColumn)
	End Function
	
	
	
	Public Function GetMedicalInformationFieldValue() As String
		Return Me.GetValue(TableUtils.MedicalInformationColumn).ToString()
	End Function
	
	
	
	Public Sub SetMedicalInformationFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.MedicalInformationColumn)
	End Sub
	
	
	Public Sub SetMedicalInformationFieldValue(ByVal val As String)	
		
		' The text is wrapped exactly as passed, like every other text setter here.
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.MedicalInformationColumn)
	End Sub
	
	
	Public Function GetOtherInformationValue() As BaseClasses.Data.ColumnValue
		Return Me.GetValue(TableUtils.OtherInformationColumn)
	End Function
	
	
	
	Public Function GetOtherInformationFieldValue() As String
		' OtherInformation is the last text column in this class and follows the same pattern as
		' the rest.
		Return Me.GetValue(TableUtils.OtherInformationColumn).ToString()
	End Function
	
	
	
	Public Sub SetOtherInformationFieldValue(ByVal val As BaseClasses.Data.ColumnValue)			
		Me.SetValue(val, TableUtils.OtherInformationColumn)
	End Sub
	
	
	Public Sub SetOtherInformationFieldValue(ByVal val As String)	
		
		Dim colValue As New BaseClasses.Data.ColumnValue(val)
		    
		Me.SetValue(colValue, TableUtils.OtherInformationColumn)
	End Sub
	
	

	#End Region	


	#Region "Convenience methods to get field names"
	
	
	
	''' <summary>
	''' Reads and writes the same column as GetEmployeeNoFieldValue and SetEmployeeNoFieldValue. The
	''' two routes differ only in call style.
	''' </summary>
	Public Property EmployeeNo() As String
		Get
			Return Me.GetValue(TableUtils.EmployeeNoColumn).ToString()
		End Get
		Set (ByVal val As String)
			' A new ColumnValue is built on every assignment, so assigning the same string twice
			' still calls SetValue twice.
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.EmployeeNoColumn)
		End Set
	End Property
		
	
	
	
	Public Property FullName() As String
		Get
			' Same expression as GetFullNameFieldValue, so the property and the method return
			' identical text for an unchanged record.
			Return Me.GetValue(TableUtils.FullNameColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.FullNameColumn)
		End Set
	End Property
		
	
	
	
	''' <summary>
	''' The setter takes only a DateTime. The ColumnValue and String overloads of
	''' SetHireStartDateFieldValue are the routes that pass other content to the column.
	''' </summary>
	Public Property HireStartDate() As System.DateTime
		Get
			' Uses the same ToDateTime conversion as GetHireStartDateFieldValue, so both routes
			' give the same DateTime for an unchanged record.
			Return Me.GetValue(TableUtils.HireStartDateColumn).ToDateTime()
		End Get
		Set (ByVal val As System.DateTime)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.HireStartDateColumn)
		End Set
	End Property
		
	
	
	
	''' <summary>
	''' Like HireStartDate, this accepts only a DateTime. Use the ColumnValue or String overloads of
	''' SetHireEndDateFieldValue to pass anything else.
	''' </summary>
	Public Property HireEndDate() As System.DateTime
		Get
			' A read through this property and one through GetHireEndDateFieldValue give the same
			' DateTime.
			Return Me.GetValue(TableUtils.HireEndDateColumn).ToDateTime()
		End Get
		Set (ByVal val As System.DateTime)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.HireEndDateColumn)
		End Set
	End Property
		
	
	
	
	Public Property SocialSecurityNo() As String
		Get
			' Returns the same text as GetSocialSecurityNoFieldValue. Neither route alters it.
			Return Me.GetValue(TableUtils.SocialSecurityNoColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.SocialSecurityNoColumn)
		End Set
	End Property
		
	
	
	
	Public Property DriverLicenseNo() As String
		Get
			Return Me.GetValue(TableUtils.DriverLicenseNoColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.DriverLicenseNoColumn)
		End Set
	End Property
		
	
	
	
	Public Property HealthCareNo() As String
		Get
			Return Me.GetValue(TableUtils.HealthCareNoColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.HealthCareNoColumn)
		End Set
	End Property
		
	
	
	
	Public Property GroupCode() As String
		Get
			' Property access to the group code column. It stores the text exactly like the String
			' overload of SetGroupCodeFieldValue.
			Return Me.GetValue(TableUtils.GroupCodeColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.GroupCodeColumn)
		End Set
	End Property
		
	
	
	
	''' <summary>
	''' Unlike the Set...FieldValue overloads, this setter takes only a Short, so anything written
	''' through the property already fits the type the getter returns.
	''' </summary>
	Public Property CurrentPositionID() As Short
		Get
			' Returns the same Short as GetCurrentPositionIDFieldValue, so a value stored through
			' the wider overloads is narrowed here too.
			Return Me.GetValue(TableUtils.CurrentPositionIDColumn).ToInt16()
		End Get
		Set (ByVal val As Short)
			' A caller holding a Long such as 40000 has to convert it to Short before assigning,
			' so any range problem shows at that conversion rather than at storage.
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			
			Me.SetValue(colValue, TableUtils.CurrentPositionIDColumn)
		End Set
	End Property
		
	
	
	
	Public Property WageType() As String
		Get
			Return Me.GetValue(TableUtils.WageTypeColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.WageTypeColumn)
		End Set
	End Property
		
	
	
	
	Public Property DepartmentCode() As String
		Get
			Return Me.GetValue(TableUtils.DepartmentCodeColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.DepartmentCodeColumn)
		End Set
	End Property
		
	
	
	
	Public Property Notes() As String
		Get
			Return Me.GetValue(TableUtils.NotesColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.NotesColumn)
		End Set
	End Property
		
	
	
	
	Public Property MaritalStatus() As String
		Get
			Return Me.GetValue(TableUtils.MaritalStatusColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.MaritalStatusColumn)
		End Set
	End Property
		
	
	
	
	Public Property Gender() As String
		Get
			' The Gender property accepts any string, just as SetGenderFieldValue does.
			Return Me.GetValue(TableUtils.GenderColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.GenderColumn)
		End Set
	End Property
		
	
	
	
	Public Property BloodType() As String
		Get
			Return Me.GetValue(TableUtils.BloodTypeColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.BloodTypeColumn)
		End Set
	End Property
		
	
	
	
	Public Property BirthDate() As System.DateTime
		Get
			' Uses the same conversion as GetBirthDateFieldValue, so an unset birth date comes
			' back as whatever ToDateTime gives.
			Return Me.GetValue(TableUtils.BirthDateColumn).ToDateTime()
		End Get
		Set (ByVal val As System.DateTime)
			' The setter takes only a DateTime. Text has to go through SetBirthDateFieldValue's
			' String overload, which hands it to SetString.
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.BirthDateColumn)
		End Set
	End Property
		
	
	
	
	Public Property Hobbys() As String
		Get
			Return Me.GetValue(TableUtils.HobbysColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.HobbysColumn)
		End Set
	End Property
		
	
	
	
	Public Property Street() As String
		Get
			Return Me.GetValue(TableUtils.StreetColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.StreetColumn)
		End Set
	End Property
		
	
	
	
	Public Property Apartment() As String
		Get
			Return Me.GetValue(TableUtils.ApartmentColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.ApartmentColumn)
		End Set
	End Property
		
	
	
	
	Public Property City() As String
		Get
			Return Me.GetValue(TableUtils.CityColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.CityColumn)
		End Set
	End Property
		
	
	
	
	Public Property State() As String
		Get
			Return Me.GetValue(TableUtils.StateColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.StateColumn)
		End Set
	End Property
		
	
	
	
	Public Property Country() As String
		Get
			Return Me.GetValue(TableUtils.CountryColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.CountryColumn)
		End Set
	End Property
		
	
	
	
	Public Property Zip() As String
		Get
			' The zip is returned as text, so leading zeros stored through either route come back
			' intact.
			Return Me.GetValue(TableUtils.ZipColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.ZipColumn)
		End Set
	End Property
		
	
	
	
	Public Property OfficePhone() As String
		Get
			Return Me.GetValue(TableUtils.OfficePhoneColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.OfficePhoneColumn)
		End Set
	End Property
		
	
	
	
	Public Property PhoneExt() As String
		Get
			Return Me.GetValue(TableUtils.PhoneExtColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.PhoneExtColumn)
		End Set
	End Property
		
	
	
	
	Public Property HomePhone() As String
		Get
			Return Me.GetValue(TableUtils.HomePhoneColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.HomePhoneColumn)
		End Set
	End Property
		
	
	
	
	Public Property CellPhone() As String
		Get
			Return Me.GetValue(TableUtils.CellPhoneColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.CellPhoneColumn)
		End Set
	End Property
		
	
	
	
	Public Property EMail() As String
		Get
			' The EMail property returns the same unchecked text as GetEMailFieldValue.
			Return Me.GetValue(TableUtils.EMailColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.EMailColumn)
		End Set
	End Property
		
	
	
	
	Public Property PersonalWebPage() As String
		Get
			Return Me.GetValue(TableUtils.PersonalWebPageColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.PersonalWebPageColumn)
		End Set
	End Property
		
	
	
	
	Public Property EmergencyContactName() As String
		Get
			Return Me.GetValue(TableUtils.EmergencyContactNameColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.EmergencyContactNameColumn)
		End Set
	End Property
		
	
	
	
	Public Property EmergencyPhone1() As String
		Get
			Return Me.GetValue(TableUtils.EmergencyPhone1Column).ToString()
		End Get
		Set (ByVal val As String)
			' This setter writes only EmergencyPhone1. EmergencyPhone2 keeps its value.
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.EmergencyPhone1Column)
		End Set
	End Property
		
	
	
	
	Public Property EmergencyPhone2() As String
		Get
			Return Me.GetValue(TableUtils.EmergencyPhone2Column).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.EmergencyPhone2Column)
		End Set
	End Property
		
	
	
	
	Public Property EmergencyNote() As String
		Get
			Return Me.GetValue(TableUtils.EmergencyNoteColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.EmergencyNoteColumn)
		End Set
	End Property
		
	
	
	
	Public Property Explanation1() As String
		Get
			Return Me.GetValue(TableUtils.Explanation1Column).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.Explanation1Column)
		End Set
	End Property
		
	
	
	
	Public Property Explanation2() As String
		Get
			Return Me.GetValue(TableUtils.Explanation2Column).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.Explanation2Column)
		End Set
	End Property
		
	
	
	
	Public Property MedicalInformation() As String
		Get
			Return Me.GetValue(TableUtils.MedicalInformationColumn).ToString()
		End Get
		Set (ByVal val As String)
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.MedicalInformationColumn)
		End Set
	End Property
		
	
	
	
	Public Property OtherInformation() As String
		Get
			' This getter returns the same text as GetOtherInformationFieldValue.
			Return Me.GetValue(TableUtils.OtherInformationColumn).ToString()
		End Get
		Set (ByVal val As String)
			' The last setter in this class, built the same way as every other text property
			' setter: wrap the string, then call SetValue on its column.
			Dim colValue As New BaseClasses.Data.ColumnValue(val)
			    
			Me.SetValue(colValue, TableUtils.OtherInformationColumn)
		End Set
	End Property
		
	

	#End Region	

End Class
End Namespace
