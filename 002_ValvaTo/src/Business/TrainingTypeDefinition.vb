' Holds a fixed XML description of the TrainingType table and hands it out unchanged through one
' shared function. The description covers three columns with their database types, lengths, and
' key, uniqueness and required flags. It also gives the table name and alias, a connection name,
' create/edit/delete/view permissions and a binary-checksum concurrency method. Nothing here
' parses or alters the text, so whatever reads it depends on these element names and values
' matching the real table.
Imports System.Data.SqlClient
Imports System.Web.UI

Namespace Business

''' <summary>
''' The class has no instance members and all of its state is the shared string, so callers never
''' need to construct it.
''' </summary>
Public Class TrainingTypeDefinition

#Region "General Data Definitions"
	
	''' <summary>
	''' TypeCode is the varchar(10) primary key, marked unique, required, not null and notrim;
	''' TypeDescription is an optional varchar(100); Notes is a text column whose length 2147483647
	''' is the Int32 maximum. Because the field is Shared, one copy serves the whole application
	''' domain, and a change to this literal changes what every caller of GetXMLString receives.
	''' </summary>
	Private Shared _DefinitionString As String = "<XMLDefinition Generator=""Iron Speed Designer"" Version=""3.2"" Type=""GENERIC""><ColumnDefinition><Column InternalName=""0"" Priority=""1"" ColumnNum=""0""><columnName>TypeCode</columnName><columnUIName>Type Code</columnUIName><columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>10</columnLengthSet><columnDefault></columnDefault><columnDBDefault></columnDBDefault><columnIndex>Y</columnIndex><columnUnique>Y</columnUnique><columnFunction>notrim</columnFunction><columnDBFormat></columnDBFormat><columnPK>Y</columnPK><columnPermanent>N</columnPermanent><columnComputed>N</columnComputed><columnIdentity>N</columnIdentity><columnReadOnly>N</columnReadOnly><columnRequired>Y</columnRequired><columnNotNull>Y</columnNotNull><columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth><columnTableAliasName></columnTableAliasName></Column><Column InternalName=""1"" Priority=""2"" ColumnNum=""1""><columnName>TypeDescription</columnName><columnUIName>Type Description</columnUIName><columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>100</columnLengthSet><columnDefault></columnDefault><columnDBDefault></columnDBDefault><columnIndex>N</columnIndex><columnUnique>N</columnUnique><columnFunction></columnFunction><columnDBFormat></columnDBFormat><columnPK>N</columnPK><columnPermanent>N</columnPermanent><columnComputed>N</columnComputed><columnIdentity>N</columnIdentity><columnReadOnly>N</columnReadOnly><columnRequired>N</columnRequired><columnNotNull>N</columnNotNull><columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth><columnTableAliasName></columnTableAliasName></Column><Column InternalName=""2"" Priority=""3"" ColumnNum=""2""><columnName>Notes</columnName><columnUIName>Notes</columnUIName><columnType>Very Large String</columnType><columnDBType>text</columnDBType><columnLengthSet>2147483647</columnLengthSet><columnDefault></columnDefault><columnDBDefault></columnDBDefault><columnIndex>N</columnIndex><columnUnique>N</columnUnique><columnFunction></columnFunction><columnDBFormat></columnDBFormat><columnPK>N</columnPK><columnPermanent>N</columnPermanent><columnComputed>N</columnComputed><columnIdentity>N</columnIdentity><columnReadOnly>N</columnReadOnly><columnRequired>N</columnRequired><columnNotNull>N</columnNotNull><columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth><columnTableAliasName></columnTableAliasName></Column></ColumnDefinition><TableName>TrainingType</TableName><Version></Version><Owner></Owner><TableCodeName>TrainingType</TableCodeName><TableAliasName>TrainingType_</TableAliasName><ConnectionName>DatabaseDocument1</ConnectionName><canCreateRecords Source=""Database"">Y</canCreateRecords><canEditRecords Source=""Database"">Y</canEditRecords><canDeleteRecords Source=""Database"">Y</canDeleteRecords><canViewRecords Source=""Database"">Y</canViewRecords><ConcurrencyMethod>BinaryChecksum</ConcurrencyMethod><AppShortName>ValvaTo</AppShortName></XMLDefinition>"
	''' <summary>
	''' Returns the same shared string reference on every call, so there is no parsing or building
	''' cost per call.
	''' </summary>
	Public Shared Function GetXMLString() As String
		Return _DefinitionString
	End Function


#End Region

End Class

End Namespace
