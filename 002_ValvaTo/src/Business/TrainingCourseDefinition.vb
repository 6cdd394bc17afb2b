Option Strict On

Namespace Business
''' <summary>
''' Holds the XML column definition loaded by BaseTrainingCourseTable.Initialize. Each Column's
''' ColumnNum is the index used by that class's ColumnList accessors, so reordering or inserting
''' columns here shifts every accessor.
''' </summary>
Public Class TrainingCourseDefinition

    ''' <summary>
    ''' CourseCode is the primary key and is indexed, unique, required and not null. Its varchar
    ''' length is 10, so codes longer than 10 characters do not fit.
    ''' </summary>
    Private Shared _DefinitionString As String = "<XMLDefinition Generator=""Iron Speed Designer"" Version=""3.2"" Type=""GENERIC""><ColumnDefinition>" & _
		"<Column InternalName=""0"" Priority=""1"" ColumnNum=""0""><columnName>CourseCode</columnName><columnUIName>Course Code</columnUIName>" & _
		"<columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>10</columnLengthSet><columnDefault></columnDefault>" & _
		"<columnDBDefault></columnDBDefault><columnIndex>Y</columnIndex><columnUnique>Y</columnUnique><columnFunction>notrim</columnFunction>" & _
		"<columnDBFormat></columnDBFormat><columnPK>Y</columnPK><columnPermanent>N</columnPermanent><columnComputed>N</columnComputed>" & _
		"<columnIdentity>N</columnIdentity><columnReadOnly>N</columnReadOnly><columnRequired>Y</columnRequired><columnNotNull>Y</columnNotNull>" & _
		"<columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth><columnTableAliasName></columnTableAliasName></Column>" & _
		"<Column InternalName=""1"" Priority=""2"" ColumnNum=""1""><columnName>CourseName</columnName><columnUIName>Course Name</columnUIName>" & _
		"<columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>100</columnLengthSet><columnDefault></columnDefault>" & _
		"<columnDBDefault></columnDBDefault><columnIndex>N</columnIndex><columnUnique>N</columnUnique><columnFunction></columnFunction>" & _
		"<columnDBFormat></columnDBFormat><columnPK>N</columnPK><columnPermanent>N</columnPermanent><columnComputed>N</columnComputed>" & _
		"<columnIdentity>N</columnIdentity><columnReadOnly>N</columnReadOnly><columnRequired>N</columnRequired><columnNotNull>N</columnNotNull>" & _
		"<columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth><columnTableAliasName></columnTableAliasName></Column>" & _
		"<Column InternalName=""2"" Priority=""3"" ColumnNum=""2""><columnName>CourseTypeCode</columnName><columnUIName>Course Type Code</columnUIName>" & _
		"<columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>10</columnLengthSet><columnDefault></columnDefault>" & _
		"<columnDBDefault></columnDBDefault><columnIndex>N</columnIndex><columnUnique>N</columnUnique><columnFunction></columnFunction>" & _
		"<columnDBFormat></columnDBFormat><columnPK>N</columnPK><columnPermanent>N</columnPermanent><columnComputed>N</columnComputed>" & _
		"<columnIdentity>N</columnIdentity><columnReadOnly>N</columnReadOnly><columnRequired>N</columnRequired><columnNotNull>N</columnNotNull>" & _
		"<columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth><columnTableAliasName></columnTableAliasName></Column>" & _
		"<Column InternalName=""3"" Priority=""4"" ColumnNum=""3""><columnName>Duration</columnName><columnUIName>Duration</columnUIName>" & _
		"<columnType>Number</columnType><columnDBType>float</columnDBType><columnLengthSet>15</columnLengthSet><columnDefault></columnDefault>" & _
		"<columnDBDefault></columnDBDefault><columnIndex>N</columnIndex><columnUnique>N</columnUnique><columnFunction></columnFunction>" & _
		"<columnDBFormat></columnDBFormat><columnPK>N</columnPK><columnPermanent>N</columnPermanent><columnComputed>N</columnComputed>" & _
		"<columnIdentity>N</columnIdentity><columnReadOnly>N</columnReadOnly><columnRequired>N</columnRequired><columnNotNull>N</columnNotNull>" & _
		"<columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth><columnTableAliasName></columnTableAliasName></Column>" & _
		"<Column InternalName=""4"" Priority=""5"" ColumnNum=""4""><columnName>RefStandard</columnName><columnUIName>Reference Standard</columnUIName>" & _
		"<columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>100</columnLengthSet><columnDefault></columnDefault>" & _
		"<columnDBDefault></columnDBDefault><columnIndex>N</columnIndex><columnUnique>N</columnUnique><columnFunction></columnFunction>" & _
		"<columnDBFormat></columnDBFormat><columnPK>N</columnPK><columnPermanent>N</columnPermanent><columnComputed>N</columnComputed>" & _
		"<columnIdentity>N</columnIdentity><columnReadOnly>N</columnReadOnly><columnRequired>N</columnRequired><columnNotNull>N</columnNotNull>" & _
		"<columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth><columnTableAliasName></columnTableAliasName></Column>" & _
		"<Column InternalName=""5"" Priority=""6"" ColumnNum=""5""><columnName>TrainingGoals</columnName><columnUIName>Training Goals</columnUIName>" & _
		"<columnType>Very Large String</columnType><columnDBType>text</columnDBType><columnLengthSet>2147483647</columnLengthSet><columnDefault></columnDefault>" & _
		"<columnDBDefault></columnDBDefault><columnIndex>N</columnIndex><columnUnique>N</columnUnique><columnFunction></columnFunction>" & _
		"<columnDBFormat></columnDBFormat><columnPK>N</columnPK><columnPermanent>N</columnPermanent><columnComputed>N</columnComputed>" & _
		"<columnIdentity>N</columnIdentity><columnReadOnly>N</columnReadOnly><columnRequired>N</columnRequired><columnNotNull>N</columnNotNull>" & _
		"<columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth><columnTableAliasName></columnTableAliasName></Column>" & _
		"<Column InternalName=""6"" Priority=""7"" ColumnNum=""6""><columnName>Recertification</columnName><columnUIName>Recertification</columnUIName>" & _
		"<columnType>Number</columnType><columnDBType>smallint</columnDBType><columnLengthSet>5.0</columnLengthSet><columnDefault></columnDefault>" & _
		"<columnDBDefault></columnDBDefault><columnIndex>N</columnIndex><columnUnique>N</columnUnique><columnFunction></columnFunction>" & _
		"<columnDBFormat></columnDBFormat><columnPK>N</columnPK><columnPermanent>N</columnPermanent><columnComputed>N</columnComputed>" & _
		"<columnIdentity>N</columnIdentity><columnReadOnly>N</columnReadOnly><columnRequired>N</columnRequired><columnNotNull>N</columnNotNull>" & _
		"<columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth><columnTableAliasName></columnTableAliasName></Column>" & _
		"<Column InternalName=""7"" Priority=""8"" ColumnNum=""7""><columnName>Explanations</columnName><columnUIName>Explanations</columnUIName>" & _
		"<columnType>Very Large String</columnType><columnDBType>text</columnDBType><columnLengthSet>2147483647</columnLengthSet><columnDefault></columnDefault>" & _
		"<columnDBDefault></columnDBDefault><columnIndex>N</columnIndex><columnUnique>N</columnUnique><columnFunction></columnFunction>" & _
		"<columnDBFormat></columnDBFormat><columnPK>N</columnPK><columnPermanent>N</columnPermanent><columnComputed>N</columnComputed>" & _
		"<columnIdentity>N</columnIdentity><columnReadOnly>N</columnReadOnly><columnRequired>N</columnRequired><columnNotNull>N</columnNotNull>" & _
		"<columnVisibleWidth>%ISD_DEFAULT%</columnVisibleWidth><columnTableAliasName></columnTableAliasName></Column>" & _
		"</ColumnDefinition><TableName>TrainingCourse</TableName><Version></Version><Owner></Owner><TableCodeName>TrainingCourse</TableCodeName>" & _
		"<TableAliasName>TrainingCourse_</TableAliasName><ConnectionName>DatabaseDocument1</ConnectionName>" & _
		"<canCreateRecords Source=""Database"">Y</canCreateRecords><canEditRecords Source=""Database"">Y</canEditRecords>" & _
		"<canDeleteRecords Source=""Database"">Y</canDeleteRecords><canViewRecords Source=""Database"">Y</canViewRecords>" & _
		"<ConcurrencyMethod>BinaryChecksum</ConcurrencyMethod><AppShortName>ValvaTo</AppShortName></XMLDefinition>"

    ''' <summary>
    ''' Returns the same shared string on every call.
    ''' </summary>
    Public Shared Function GetXMLString() As String

        ' The caller receives the raw XML text, not a parsed object, so any parsing happens on the
        ' caller's side each time. The string lists eight Column entries with ColumnNum 0 through
        ' 7 in document order: for example, ColumnNum 3 is Duration, a float, and ColumnNum 6 is
        ' Recertification, a smallint. Only CourseCode has both columnRequired and columnNotNull
        ' set to Y. The two text columns, TrainingGoals and Explanations, give a length of
        ' 2147483647. The tail of the string names the table TrainingCourse and the connection
        ' DatabaseDocument1, sets create, edit, delete and view to Y from the database, and
        ' selects BinaryChecksum concurrency.
        Return _DefinitionString
    End Function

End Class
End Namespace
