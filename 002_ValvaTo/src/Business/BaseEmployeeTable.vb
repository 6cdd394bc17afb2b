' Maps the Employee table onto the BaseClasses data layer. It builds a table definition from an
' XML string, binds it to a SQL adapter and a connection name, and exposes 37 columns by fixed
' position. The column accessors read TableDefinition.ColumnList by index, so their numbers must
' follow the order the XML definition produces. The shared helpers turn a text condition into a
' SqlFilter and run it against EmployeeTable.Instance, so every static call uses that one
' initialized definition. Initialize must finish before any column or record call, and the
' constructor ensures this by calling it first.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Collections
Imports System.Web
Imports BaseClasses
Imports BaseClasses.Data

Imports ValvaTo.Business

Namespace Business

    ''' <summary>
    ''' The constructor is Protected, so objects come only from a subclass such as EmployeeTable.
    ''' Every shared member below reads that subclass's Instance field rather than Me.
    ''' </summary>
    <Serializable()> _
    Public Class BaseEmployeeTable
        Inherits BaseClasses.Data.PrimaryKeyTable

#Region "Constructor"

        '==============
        ' The table definition is stored in string form.
        '==============
        Private ReadOnly TableDefinitionString As String = EmployeeDefinition.GetXMLString()

        ''' <summary>
        ''' Instance field initializers run before the rest of the constructor body, so
        ''' TableDefinitionString is already filled when Initialize parses it here.
        ''' </summary>
        Protected Sub New()
            Initialize()
        End Sub

        '==============
        ' Any initialization of a specific instance of Employee, which involves tailoring the general
        ' table definition to suit the current version of the application, should be done here.
        '
        ' Column initializations should be done here, to their general initialization or to an 
        ' instance specific initialization if the instance is different from the general table
        ' definition.
        '==============
        Protected Overridable Sub Initialize()

            ' The XML is parsed once into ret. ret is then used twice below, to fill the new
            ' TableDefinition and to read the connection name, and is not kept after this method.
            Dim ret As New BaseClasses.Data.XmlTableDefinition(TableDefinitionString)

            ' Create a new TableDefinition
            Me.TableDefinition = New BaseClasses.Data.TableDefinition
            ' CreateQualifiedName("App_Code", "ValvaTo.Business.EmployeeTable") gives
            ' "ValvaTo.Business.EmployeeTable, App_Code". The assembly name here must match
            ' ApplicationName and RecordClassName below.
            Me.TableDefinition.TableClassName = Reflection.Assembly.CreateQualifiedName("App_Code", "ValvaTo.Business.EmployeeTable")

            ' Let the XmlTableDefinition populate our TableDefinition the way it needs to be.
            ret.InitializeTableDefinition(Me.TableDefinition)

            ' Get connection strings from attribute in table XML file.
            Me.ConnectionName = ret.GetConnectionName()

            ' The record type is named as "ValvaTo.Business.EmployeeRecord, App_Code". It must
            ' resolve in the same assembly as the table class.
            Me.RecordClassName = Reflection.Assembly.CreateQualifiedName("App_Code", "ValvaTo.Business.EmployeeRecord")
            Me.ApplicationName = "App_Code"

            ' The adapter is created after ConnectionName has been read from the XML, because the
            ' next line copies that name into it. Its AdapterMetaData is attached to the
            ' definition last, once the adapter exists.
            Me.DataAdapter = New ValvaTo.Data.EmployeeSqlTable
            Me.DataAdapter.ConnectionName = Me.ConnectionName
            Me.TableDefinition.AdapterMetaData = Me.DataAdapter.AdapterMetaData
        End Sub
#End Region


#Region "Columns Definitions"

        ''' <summary>
        ''' Each XxxColumn property casts the entry at a fixed ColumnList index. The index must
        ''' match the column's position in the XML definition. If the object at that index is not of
        ''' the named column type, CType throws InvalidCastException when the property is read.
        ''' </summary>
        Public ReadOnly Property EmployeeNoColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(0), BaseClasses.Data.StringColumn)
            End Get
        End Property

        ''' <summary>
        ''' Each shared XxxName property reads the same index through EmployeeTable.Instance, so no
        ''' table object is needed. It returns the UniqueName the definition stores for that column.
        ''' The first such call also triggers creation of the singleton, and with it Initialize.
        ''' </summary>
        Public Shared ReadOnly Property EmployeeNoName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(0).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' FullName at index 1 is a plain StringColumn. Reordering the XML columns would make this
        ''' and every later index point at a different field.
        ''' </summary>
        Public ReadOnly Property FullNameColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(1), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property FullNameName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(1).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' HireStartDate, index 2, is typed as DateColumn. NewRecord still supplies its value as
        ''' text, through SetString together with this column object.
        ''' </summary>
        Public ReadOnly Property HireStartDateColumn() As BaseClasses.Data.DateColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(2), BaseClasses.Data.DateColumn)
            End Get
        End Property

        Public Shared ReadOnly Property HireStartDateName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(2).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' HireEndDate sits right after HireStartDate. NewRecord's third and fourth String
        ''' parameters are easy to swap with no compile error.
        ''' </summary>
        Public ReadOnly Property HireEndDateColumn() As BaseClasses.Data.DateColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(3), BaseClasses.Data.DateColumn)
            End Get
        End Property

        Public Shared ReadOnly Property HireEndDateName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(3).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' SocialSecurityNo, DriverLicenseNo and HealthCareNo at indexes 4 to 6 are all
        ''' StringColumn. Any format rules for them come from the definition, not from this class.
        ''' </summary>
        Public ReadOnly Property SocialSecurityNoColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(4), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property SocialSecurityNoName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(4).UniqueName
            End Get
        End Property

        Public ReadOnly Property DriverLicenseNoColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(5), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property DriverLicenseNoName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(5).UniqueName
            End Get
        End Property

        Public ReadOnly Property HealthCareNoColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(6), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property HealthCareNoName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(6).UniqueName
            End Get
        End Property

        Public ReadOnly Property GroupCodeColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(7), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property GroupCodeName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(7).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' CurrentPositionID at index 8 is the only NumberColumn exposed here. Its value also
        ''' arrives as a String in NewRecord and is handed to SetString with this column.
        ''' </summary>
        Public ReadOnly Property CurrentPositionIDColumn() As BaseClasses.Data.NumberColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(8), BaseClasses.Data.NumberColumn)
            End Get
        End Property

        Public Shared ReadOnly Property CurrentPositionIDName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(8).UniqueName
            End Get
        End Property

        Public ReadOnly Property WageTypeColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(9), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property WageTypeName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(9).UniqueName
            End Get
        End Property

        Public ReadOnly Property DepartmentCodeColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(10), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property DepartmentCodeName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(10).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' Notes uses ClobColumn rather than StringColumn. The cast type must match what the
        ''' definition builds at index 11, as for Hobbys, EmergencyNote, the two Explanation
        ''' columns, MedicalInformation and OtherInformation.
        ''' </summary>
        Public ReadOnly Property NotesColumn() As BaseClasses.Data.ClobColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(11), BaseClasses.Data.ClobColumn)
            End Get
        End Property

        Public Shared ReadOnly Property NotesName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(11).UniqueName
            End Get
        End Property

        Public ReadOnly Property MaritalStatusColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(12), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property MaritalStatusName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(12).UniqueName
            End Get
        End Property

        Public ReadOnly Property GenderColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(13), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property GenderName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(13).UniqueName
            End Get
        End Property

        Public ReadOnly Property BloodTypeColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(14), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property BloodTypeName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(14).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' BirthDate at index 15 is the third DateColumn, after HireStartDate and HireEndDate.
        ''' </summary>
        Public ReadOnly Property BirthDateColumn() As BaseClasses.Data.DateColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(15), BaseClasses.Data.DateColumn)
            End Get
        End Property

        Public Shared ReadOnly Property BirthDateName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(15).UniqueName
            End Get
        End Property

        Public ReadOnly Property HobbysColumn() As BaseClasses.Data.ClobColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(16), BaseClasses.Data.ClobColumn)
            End Get
        End Property

        Public Shared ReadOnly Property HobbysName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(16).UniqueName
            End Get
        End Property

        Public ReadOnly Property StreetColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(17), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property StreetName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(17).UniqueName
            End Get
        End Property

        Public ReadOnly Property ApartmentColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(18), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property ApartmentName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(18).UniqueName
            End Get
        End Property

        Public ReadOnly Property CityColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(19), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property CityName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(19).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' State at index 20 is cast to UsaStateColumn, not StringColumn. Changing the definition's
        ''' type for this column means changing the cast and the return type together.
        ''' </summary>
        Public ReadOnly Property StateColumn() As BaseClasses.Data.UsaStateColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(20), BaseClasses.Data.UsaStateColumn)
            End Get
        End Property

        Public Shared ReadOnly Property StateName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(20).UniqueName
            End Get
        End Property

        Public ReadOnly Property CountryColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(21), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property CountryName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(21).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' Zip at index 22 uses UsaZipCodeColumn, another specialised column type. Like State, it
        ''' is still filled through SetString in NewRecord.
        ''' </summary>
        Public ReadOnly Property ZipColumn() As BaseClasses.Data.UsaZipCodeColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(22), BaseClasses.Data.UsaZipCodeColumn)
            End Get
        End Property

        Public Shared ReadOnly Property ZipName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(22).UniqueName
            End Get
        End Property

        Public ReadOnly Property OfficePhoneColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(23), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property OfficePhoneName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(23).UniqueName
            End Get
        End Property

        Public ReadOnly Property PhoneExtColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(24), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property PhoneExtName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(24).UniqueName
            End Get
        End Property

        Public ReadOnly Property HomePhoneColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(25), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property HomePhoneName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(25).UniqueName
            End Get
        End Property

        Public ReadOnly Property CellPhoneColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(26), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property CellPhoneName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(26).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' EMail at index 27 is an EmailColumn and PersonalWebPage at index 28 a UrlColumn. Both
        ''' are typed subclasses whose casts fail if the definition gives plain string columns
        ''' there.
        ''' </summary>
        Public ReadOnly Property EMailColumn() As BaseClasses.Data.EmailColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(27), BaseClasses.Data.EmailColumn)
            End Get
        End Property

        Public Shared ReadOnly Property EMailName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(27).UniqueName
            End Get
        End Property

        Public ReadOnly Property PersonalWebPageColumn() As BaseClasses.Data.UrlColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(28), BaseClasses.Data.UrlColumn)
            End Get
        End Property

        Public Shared ReadOnly Property PersonalWebPageName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(28).UniqueName
            End Get
        End Property

        Public ReadOnly Property EmergencyContactNameColumn() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(29), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property EmergencyContactNameName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(29).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' EmergencyPhone1 and EmergencyPhone2 at indexes 30 and 31 are separate StringColumns.
        ''' NewRecord fills them in that order.
        ''' </summary>
        Public ReadOnly Property EmergencyPhone1Column() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(30), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property EmergencyPhone1Name() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(30).UniqueName
            End Get
        End Property

        Public ReadOnly Property EmergencyPhone2Column() As BaseClasses.Data.StringColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(31), BaseClasses.Data.StringColumn)
            End Get
        End Property

        Public Shared ReadOnly Property EmergencyPhone2Name() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(31).UniqueName
            End Get
        End Property

        Public ReadOnly Property EmergencyNoteColumn() As BaseClasses.Data.ClobColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(32), BaseClasses.Data.ClobColumn)
            End Get
        End Property

        Public Shared ReadOnly Property EmergencyNoteName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(32).UniqueName
            End Get
        End Property

        Public ReadOnly Property Explanation1Column() As BaseClasses.Data.ClobColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(33), BaseClasses.Data.ClobColumn)
            End Get
        End Property

        Public Shared ReadOnly Property Explanation1Name() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(33).UniqueName
            End Get
        End Property

        Public ReadOnly Property Explanation2Column() As BaseClasses.Data.ClobColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(34), BaseClasses.Data.ClobColumn)
            End Get
        End Property

        Public Shared ReadOnly Property Explanation2Name() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(34).UniqueName
            End Get
        End Property

        Public ReadOnly Property MedicalInformationColumn() As BaseClasses.Data.ClobColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(35), BaseClasses.Data.ClobColumn)
            End Get
        End Property

        Public Shared ReadOnly Property MedicalInformationName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(35).UniqueName
            End Get
        End Property

        ''' <summary>
        ''' OtherInformation, index 36, is the last column with an accessor. A column the XML adds
        ''' after it has no property here and is not set by NewRecord.
        ''' </summary>
        Public ReadOnly Property OtherInformationColumn() As BaseClasses.Data.ClobColumn
            Get
                Return CType(Me.TableDefinition.ColumnList(36), BaseClasses.Data.ClobColumn)
            End Get
        End Property

        Public Shared ReadOnly Property OtherInformationName() As String
            Get
                Return EmployeeTable.Instance.TableDefinition.ColumnList(36).UniqueName
            End Get
        End Property

#End Region

#Region "Convenience methods to get/set values of fields"

        ''' <summary>
        ''' Looks up one row by primary key text through the inherited GetRecordData and casts the
        ''' result to EmployeeRecord. The cast relies on RecordClassName, set in Initialize, naming
        ''' that class. bMutable is passed on unchanged.
        ''' </summary>
        Public Function GetRecord(ByVal id As String, ByVal bMutable As Boolean) As EmployeeRecord

            Return CType(Me.GetRecordData(id, bMutable), EmployeeRecord)
        End Function

        ''' <summary>
        ''' The same lookup keyed by a KeyValue, the type NewRecord returns. An ID from NewRecord
        ''' can therefore be passed straight back here.
        ''' </summary>
        Public Function GetRecord(ByVal id As BaseClasses.Data.KeyValue, ByVal bMutable As Boolean) As EmployeeRecord

            Return CType(Me.GetRecordData(id, bMutable), EmployeeRecord)
        End Function

        '======================
        ' This is a convenience method which allows adding a record
        ' without having to build an EmployeeRecord object.  This
        ' function takes values for all fields in the table.
        ' This record is immediately persisted to the database, so
        ' this function should not be called if Add semantics are desired.
        '
        ' When calling, make sure your arguments are in the correct
        ' order and are the correct data types.
        '======================
        Public Function NewRecord( _
           ByVal EmployeeNoValue As String, _
           ByVal FullNameValue As String, _
           ByVal HireStartDateValue As String, _
           ByVal HireEndDateValue As String, _
           ByVal SocialSecurityNoValue As String, _
           ByVal DriverLicenseNoValue As String, _
           ByVal HealthCareNoValue As String, _
           ByVal GroupCodeValue As String, _
           ByVal CurrentPositionIDValue As String, _
           ByVal WageTypeValue As String, _
           ByVal DepartmentCodeValue As String, _
           ByVal NotesValue As String, _
           ByVal MaritalStatusValue As String, _
           ByVal GenderValue As String, _
           ByVal BloodTypeValue As String, _
           ByVal BirthDateValue As String, _
           ByVal HobbysValue As String, _
           ByVal StreetValue As String, _
           ByVal ApartmentValue As String, _
           ByVal CityValue As String, _
           ByVal StateValue As String, _
           ByVal CountryValue As String, _
           ByVal ZipValue As String, _
           ByVal OfficePhoneValue As String, _
           ByVal PhoneExtValue As String, _
           ByVal HomePhoneValue As String, _
           ByVal CellPhoneValue As String, _
           ByVal EMailValue As String, _
           ByVal PersonalWebPageValue As String, _
           ByVal EmergencyContactNameValue As String, _
           ByVal EmergencyPhone1Value As String, _
           ByVal EmergencyPhone2Value As String, _
           ByVal EmergencyNoteValue As String, _
           ByVal Explanation1Value As String, _
           ByVal Explanation2Value As String, _
           ByVal MedicalInformationValue As String, _
           ByVal OtherInformationValue As String _
       ) As BaseClasses.Data.KeyValue

            ' CreateRecord gives an empty record of the RecordClassName type. Every field is set
            ' through SetString with its column object, then Create writes the row and GetID
            ' returns the key it was stored under. Because all 37 parameters are String, passing a
            ' hire date as the fourth argument instead of the third puts it into HireEndDate with
            ' no error from this method.
            Dim rec As BaseClasses.IPrimaryKeyRecord = Me.CreateRecord

            rec.SetString(EmployeeNoValue, Me.EmployeeNoColumn)
            rec.SetString(FullNameValue, Me.FullNameColumn)
            rec.SetString(HireStartDateValue, Me.HireStartDateColumn)
            rec.SetString(HireEndDateValue, Me.HireEndDateColumn)
            rec.SetString(SocialSecurityNoValue, Me.SocialSecurityNoColumn)
            rec.SetString(DriverLicenseNoValue, Me.DriverLicenseNoColumn)
            rec.SetString(HealthCareNoValue, Me.HealthCareNoColumn)
            rec.SetString(GroupCodeValue, Me.GroupCodeColumn)
            ' A numeric column still receives text here. The column object passed with it is what
            ' SetString has available to interpret the value.
            rec.SetString(CurrentPositionIDValue, Me.CurrentPositionIDColumn)
            rec.SetString(WageTypeValue, Me.WageTypeColumn)
            rec.SetString(DepartmentCodeValue, Me.DepartmentCodeColumn)
            rec.SetString(NotesValue, Me.NotesColumn)
            rec.SetString(MaritalStatusValue, Me.MaritalStatusColumn)
            rec.SetString(GenderValue, Me.GenderColumn)
            rec.SetString(BloodTypeValue, Me.BloodTypeColumn)
            rec.SetString(BirthDateValue, Me.BirthDateColumn)
            rec.SetString(HobbysValue, Me.HobbysColumn)
            rec.SetString(StreetValue, Me.StreetColumn)
            rec.SetString(ApartmentValue, Me.ApartmentColumn)
            rec.SetString(CityValue, Me.CityColumn)
            ' State and Zip go to their Usa-specific columns, while Country uses a plain
            ' StringColumn.
            rec.SetString(StateValue, Me.StateColumn)
            rec.SetString(CountryValue, Me.CountryColumn)
            rec.SetString(ZipValue, Me.ZipColumn)
            rec.SetString(OfficePhoneValue, Me.OfficePhoneColumn)
            rec.SetString(PhoneExtValue, Me.PhoneExtColumn)
            rec.SetString(HomePhoneValue, Me.HomePhoneColumn)
            rec.SetString(CellPhoneValue, Me.CellPhoneColumn)
            rec.SetString(EMailValue, Me.EMailColumn)
            rec.SetString(PersonalWebPageValue, Me.PersonalWebPageColumn)
            rec.SetString(EmergencyContactNameValue, Me.EmergencyContactNameColumn)
            rec.SetString(EmergencyPhone1Value, Me.EmergencyPhone1Column)
            rec.SetString(EmergencyPhone2Value, Me.EmergencyPhone2Column)
            rec.SetString(EmergencyNoteValue, Me.EmergencyNoteColumn)
            rec.SetString(Explanation1Value, Me.Explanation1Column)
            rec.SetString(Explanation2Value, Me.Explanation2Column)
            rec.SetString(MedicalInformationValue, Me.MedicalInformationColumn)
            rec.SetString(OtherInformationValue, Me.OtherInformationColumn)
            ' Create runs only after all values are set. If it throws, the exception leaves this
            ' method and no ID is returned.
            rec.Create()
            Return rec.GetID()
        End Function

        '======================
        ' Convenience methods
        '======================
        Public Shared Function GetRecords(ByVal where As String) As EmployeeRecord()

            ' With no sort order or paging arguments, this asks for the first page with the
            ' largest batch size BaseTable defines.
            Return GetRecords(where, Nothing, BaseTable.MIN_PAGE_NUMBER, BaseTable.MAX_BATCH_SIZE)
        End Function

        ''' <summary>
        ''' Same as the one-argument overload but sorted. Paging again uses MIN_PAGE_NUMBER and
        ''' MAX_BATCH_SIZE.
        ''' </summary>
        Public Shared Function GetRecords(ByVal where As String, ByVal orderBy As BaseClasses.Data.SqlBuilderSortOrder) As EmployeeRecord()

            Return GetRecords(where, orderBy, BaseTable.MIN_PAGE_NUMBER, BaseTable.MAX_BATCH_SIZE)
        End Function

        ''' <summary>
        ''' A where that is Nothing, empty or only spaces, for example "   ", leaves efilter as
        ''' Nothing, so GetRecordList gets no filter. Any other text is wrapped as given, untrimmed,
        ''' in a SqlFilter.
        ''' </summary>
        Public Shared Function GetRecords(ByVal where As String, ByVal orderBy As BaseClasses.Data.SqlBuilderSortOrder, ByVal pageIndex As Integer, ByVal pageSize As Integer) As EmployeeRecord()
            Dim efilter As BaseClasses.Data.SqlFilter = Nothing
            If where IsNot Nothing AndAlso where.Trim <> "" Then
                efilter = New BaseClasses.Data.SqlFilter(where)
            End If

            Dim recList As ArrayList = EmployeeTable.Instance.GetRecordList(efilter, orderBy, pageIndex, pageSize)
            ' ToArray builds an array whose element type comes from Type.GetType on the name
            ' given. The Array it returns is narrowed to EmployeeRecord() with no explicit cast,
            ' which Option Strict Off permits.
            Return recList.ToArray(Type.GetType("ValvaTo.Business.EmployeeRecord"))
        End Function

        ''' <summary>
        ''' Counts rows with the same rule as GetRecords, where a blank condition means no filter.
        ''' The second argument to GetRecordListCount is Nothing.
        ''' </summary>
        Public Shared Function GetRecordCount(ByVal where As String) As Long
            Dim efilter As BaseClasses.Data.SqlFilter = Nothing
            If where IsNot Nothing AndAlso where.Trim <> "" Then
                efilter = New BaseClasses.Data.SqlFilter(where)
            End If

            Return EmployeeTable.Instance.GetRecordListCount(efilter, Nothing)
        End Function

        ''' <summary>
        ''' orderBy is declared as a typed variable so the call binds to the shared sort-order
        ''' overload. A bare Nothing would also convert to Boolean and fit the instance
        ''' GetRecord(String, Boolean).
        ''' </summary>
        Public Shared Function GetRecord(ByVal where As String) As EmployeeRecord
            Dim orderBy As BaseClasses.Data.SqlBuilderSortOrder = Nothing

            Return GetRecord(where, orderBy)
        End Function

        Public Shared Function GetRecord(ByVal where As String, ByVal orderBy As BaseClasses.Data.SqlBuilderSortOrder) As EmployeeRecord
            Dim efilter As BaseClasses.Data.SqlFilter = Nothing
            If where IsNot Nothing AndAlso where.Trim <> "" Then
                efilter = New BaseClasses.Data.SqlFilter(where)
            End If

            ' Reads only the first page at MIN_BATCH_SIZE and returns its first record, or Nothing
            ' when nothing matches. When orderBy is given, that record is the one the sort puts
            ' first.
            Dim recList As ArrayList = EmployeeTable.Instance.GetRecordList(efilter, orderBy, BaseTable.MIN_PAGE_NUMBER, BaseTable.MIN_BATCH_SIZE)
            Dim rec As EmployeeRecord = Nothing
            If recList.Count > 0 Then
                rec = CType(recList(0), EmployeeRecord)
            End If

            Return rec
        End Function

        ''' <summary>
        ''' Each GetDataTable overload loads records through the matching GetRecords overload, so
        ''' filtering, sorting and paging follow its rules. The records are then passed to
        ''' CreateDataTable with Nothing as the second argument.
        ''' </summary>
        Public Shared Function GetDataTable(ByVal where As String) As DataTable
            Dim recs As EmployeeRecord() = GetRecords(where)
            Return EmployeeTable.Instance.CreateDataTable(recs, Nothing)
        End Function

        Public Shared Function GetDataTable(ByVal where As String, ByVal orderBy As BaseClasses.Data.SqlBuilderSortOrder) As DataTable
            Dim recs As EmployeeRecord() = GetRecords(where, orderBy)
            Return EmployeeTable.Instance.CreateDataTable(recs, Nothing)
        End Function

        Public Shared Function GetDataTable(ByVal where As String, ByVal orderBy As BaseClasses.Data.SqlBuilderSortOrder, ByVal pageIndex As Integer, ByVal pageSize As Integer) As DataTable
            Dim recs As EmployeeRecord() = GetRecords(where, orderBy, pageIndex, pageSize)
            Return EmployeeTable.Instance.CreateDataTable(recs, Nothing)
        End Function

        Public Shared Sub DeleteRecords(ByVal where As String)
            ' A blank condition returns before any filter is built, so this method never calls
            ' DeleteRecordList without a filter. For example, DeleteRecords(" ") deletes nothing.
            If where Is Nothing OrElse where.Trim = "" Then
                Return
            End If

            Dim efilter As New BaseClasses.Data.SqlFilter(where)
            EmployeeTable.Instance.DeleteRecordList(efilter)
        End Sub

        ''' <summary>
        ''' Uses the same rule as GetRecords, where a blank condition gives a Nothing filter. It
        ''' returns the text produced by the singleton's ExportRecordData.
        ''' </summary>
        Public Shared Function [Export](ByVal where As String) As String
            Dim efilter As BaseClasses.Data.SqlFilter = Nothing
            If where IsNot Nothing AndAlso where.Trim <> "" Then
                efilter = New BaseClasses.Data.SqlFilter(where)
            End If

            Return EmployeeTable.Instance.ExportRecordData(efilter)
        End Function

#End Region

    End Class

End Namespace
