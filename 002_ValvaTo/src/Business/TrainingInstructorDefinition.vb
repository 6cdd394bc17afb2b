' Holds a fixed XML description of the TrainingInstructor table and returns it unchanged through
' one shared function. The XML describes three columns. InstructorCode is a required, unique,
' indexed varchar of length 10 and the primary key. InstructorName is an optional varchar of
' length 80, and Notes is an optional text column. The XML also gives the table, code and alias
' names, the connection name, Y flags for creating, editing, deleting and viewing records, and
' BinaryChecksum as the concurrency method. There is no instance state: the string is built once
' when the shared field is initialized, so GetXMLString needs no call order and returns the same
' text every time.
Imports System
Imports System.Collections

Imports ValvaTo.Data
Imports ValvaTo.Business
Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider

Namespace Business

''' <summary>The TrainingInstructorDefinition object represents an XML data definition.
''' This is an intelligent XML-based definition of the TrainingInstructor table that is acted upon 
''' intelligently by the Iron Speed Designer.
''' </summary>
Public Class TrainingInstructorDefinition

#Region "Private Shared data members..."
    ''' <summary>
    ''' The definition is built by joining string literals, so any edit must keep every tag balanced
    ''' and write attribute quotes as doubled quotes inside the VB literals. Each Column element's
    ''' InternalName and ColumnNum equal its position (0, 1, 2) and its Priority is one higher, so a
    ''' new column should continue that sequence. Only InstructorCode carries the notrim function.
    ''' Notes sets its length to 2147483647, the largest Int32 value, rather than a real size limit.
    ''' </summary>
    Private Shared _DefinitionString As String = "" + _
		"<XMLDefinition Generator=""Iron Speed Designer"" Version=""3.2"" Type=""GENERIC"">" + _
			"<ColumnDefinition>" + _
				"<Column InternalName=""0"" Priority=""1"" ColumnNum=""0"">" + _
					"<columnName>InstructorCode</columnName>" + _
					"<columnUIName>Instructor Code</columnUIName>" + _
					"<columnType>String</columnType>" + _
					"<columnDBType>varchar</columnDBType>" + _
					"<columnLengthSet>10</columnLengthSet>" + _
					"<columnDefault></columnDefault>" + _
					"<columnDBDefault></columnDBDefault>" + _
					"<columnIndex>Y</columnIndex>" + _
					"<columnUnique>Y</columnUnique>" + _
					"<columnFunction>notrim</columnFunction>" + _
					"<columnDBFormat></columnDBFormat>" + _
					"<columnPK>Y</columnPK>" + _
					"<columnPermanent>N</columnPermanent>" + _
					"<columnComputed>N</columnComputed>" + _
					"<columnIdentity>N</columnIdentity>" + _
					"<columnReadOnly>N</columnReadOnly>" + _
					"<columnRequired>Y</columnRequired>" + _
					"<columnNotNull>Y</columnNotNull>" + _
					"<columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth>" + _
					"<columnTableAliasName></columnTableAliasName>" + _
				"</Column>" + _
				"<Column InternalName=""1"" Priority=""2"" ColumnNum=""1"">" + _
					"<columnName>InstructorName</columnName>" + _
					"<columnUIName>Instructor Name</columnUIName>" + _
					"<columnType>String</columnType>" + _
					"<columnDBType>varchar</columnDBType>" + _
					"<columnLengthSet>80</columnLengthSet>" + _
					"<columnDefault></columnDefault>" + _
					"<columnDBDefault></columnDBDefault>" + _
					"<columnIndex>N</columnIndex>" + _
					"<columnUnique>N</columnUnique>" + _
					"<columnFunction></columnFunction>" + _
					"<columnDBFormat></columnDBFormat>" + _
					"<columnPK>N</columnPK>" + _
					"<columnPermanent>N</columnPermanent>" + _
					"<columnComputed>N</columnComputed>" + _
					"<columnIdentity>N</columnIdentity>" + _
					"<columnReadOnly>N</columnReadOnly>" + _
					"<columnRequired>N</columnRequired>" + _
					"<columnNotNull>N</columnNotNull>" + _
					"<columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth>" + _
					"<columnTableAliasName></columnTableAliasName>" + _
				"</Column>" + _
				"<Column InternalName=""2"" Priority=""3"" ColumnNum=""2"">" + _
					"<columnName>Notes</columnName>" + _
					"<columnUIName>Notes</columnUIName>" + _
					"<columnType>Very Large String</columnType>" + _
					"<columnDBType>text</columnDBType>" + _
					"<columnLengthSet>2147483647</columnLengthSet>" + _
					"<columnDefault></columnDefault>" + _
					"<columnDBDefault></columnDBDefault>" + _
					"<columnIndex>N</columnIndex>" + _
					"<columnUnique>N</columnUnique>" + _
					"<columnFunction></columnFunction>" + _
					"<columnDBFormat></columnDBFormat>" + _
					"<columnPK>N</columnPK>" + _
					"<columnPermanent>N</columnPermanent>" + _
					"<columnComputed>N</columnComputed>" + _
					"<columnIdentity>N</columnIdentity>" + _
					"<columnReadOnly>N</columnReadOnly>" + _
					"<columnRequired>N</columnRequired>" + _
					"<columnNotNull>N</columnNotNull>" + _
					"<columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth>" + _
					"<columnTableAliasName></columnTableAliasName>" + _
				"</Column>" + _
			"</ColumnDefinition>" + _
			"<TableName>TrainingInstructor</TableName>" + _
			"<Version></Version>" + _
			"<Owner></Owner>" + _
			"<TableCodeName>TrainingInstructor</TableCodeName>" + _
			"<TableAliasName>TrainingInstructor_</TableAliasName>" + _
			"<ConnectionName>DatabaseDocument1</ConnectionName>" + _
			"<canCreateRecords Source=""Database"">Y</canCreateRecords>" + _
			"<canEditRecords Source=""Database"">Y</canEditRecords>" + _
			"<canDeleteRecords Source=""Database"">Y</canDeleteRecords>" + _
			"<canViewRecords Source=""Database"">Y</canViewRecords>" + _
			"<ConcurrencyMethod>BinaryChecksum</ConcurrencyMethod>" + _
			"<AppShortName>ValvaTo</AppShortName>" + _
	"</XMLDefinition>"
#End Region

    'This static method is the external interface to TrainingInstructorDefinition.
    'This method will always return the XML definition String.
    Public Shared Function GetXMLString() As String

        ' Returns the shared field as it is, so every caller gets the same string; nothing here
        ' parses or checks the XML.
        Return _DefinitionString

    End Function

End Class

End Namespace
