Namespace Business

''' <summary>
''' The stored schema of the TrainingRequest table as one XML string. RequestID is an identity
''' key: the database gives it on insert.
''' </summary>
Public Class TrainingRequestDefinition

	''' <summary>
	''' Holds the fifteen column entries in one XML string. Each entry's InternalName and ColumnNum
	''' equal its zero-based position, and its Priority is one more: for example, CourseCode is 3, 3
	''' and 4. A new column should follow the same pattern. Only EmployeeNo, RequestDate and
	''' CourseCode are marked required. The code columns (EmployeeNo, CourseCode, Instructor,
	''' TrainingTypeCode) are varchar 10, Location is 100, and the approver columns are 50. Every
	''' Date column uses datetime with length 8. The Number type covers both the int RequestID and
	''' the float BudgetCost. The CourseNotes length 2147483647 is the largest Int32 value. The
	''' connection and table names sit after the columns.
	''' </summary>
	Private Shared _DefinitionString As String = "<XMLDefinition Version=""3.2"" Type=""GENERIC""><ColumnDefinition>" & _
		"<Column InternalName=""0"" Priority=""1"" ColumnNum=""0""><columnName>RequestID</columnName><columnUIName>Request ID</columnUIName><columnType>Number</columnType><columnDBType>int</columnDBType><columnLengthSet>10.0</columnLengthSet><columnPK>Y</columnPK><columnIdentity>Y</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"<Column InternalName=""1"" Priority=""2"" ColumnNum=""1""><columnName>EmployeeNo</columnName><columnUIName>Employee</columnUIName><columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>10</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>Y</columnRequired></Column>" & _
		"<Column InternalName=""2"" Priority=""3"" ColumnNum=""2""><columnName>RequestDate</columnName><columnUIName>Request Date</columnUIName><columnType>Date</columnType><columnDBType>datetime</columnDBType><columnLengthSet>8</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>Y</columnRequired></Column>" & _
		"<Column InternalName=""3"" Priority=""4"" ColumnNum=""3""><columnName>CourseCode</columnName><columnUIName>Course</columnUIName><columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>10</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>Y</columnRequired></Column>" & _
		"<Column InternalName=""4"" Priority=""5"" ColumnNum=""4""><columnName>Instructor</columnName><columnUIName>Instructor</columnUIName><columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>10</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"<Column InternalName=""5"" Priority=""6"" ColumnNum=""5""><columnName>Location</columnName><columnUIName>Location</columnUIName><columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>100</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"<Column InternalName=""6"" Priority=""7"" ColumnNum=""6""><columnName>TrainingTypeCode</columnName><columnUIName>Training Type Code</columnUIName><columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>10</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"<Column InternalName=""7"" Priority=""8"" ColumnNum=""7""><columnName>ScheduledStartDate</columnName><columnUIName>Scheduled Start Date</columnUIName><columnType>Date</columnType><columnDBType>datetime</columnDBType><columnLengthSet>8</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"<Column InternalName=""8"" Priority=""9"" ColumnNum=""8""><columnName>ScheduledEndDate</columnName><columnUIName>Scheduled End Date</columnUIName><columnType>Date</columnType><columnDBType>datetime</columnDBType><columnLengthSet>8</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"<Column InternalName=""9"" Priority=""10"" ColumnNum=""9""><columnName>BudgetCost</columnName><columnUIName>Budget Cost</columnUIName><columnType>Number</columnType><columnDBType>float</columnDBType><columnLengthSet>15</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"<Column InternalName=""10"" Priority=""11"" ColumnNum=""10""><columnName>CourseNotes</columnName><columnUIName>Course Notes</columnUIName><columnType>Very Large String</columnType><columnDBType>text</columnDBType><columnLengthSet>2147483647</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"<Column InternalName=""11"" Priority=""12"" ColumnNum=""11""><columnName>Approval1</columnName><columnUIName>Approval 1</columnUIName><columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>50</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"<Column InternalName=""12"" Priority=""13"" ColumnNum=""12""><columnName>Approval1Date</columnName><columnUIName>Approval 1 Date</columnUIName><columnType>Date</columnType><columnDBType>datetime</columnDBType><columnLengthSet>8</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"<Column InternalName=""13"" Priority=""14"" ColumnNum=""13""><columnName>Approval2</columnName><columnUIName>Approval 2</columnUIName><columnType>String</columnType><columnDBType>varchar</columnDBType><columnLengthSet>50</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"<Column InternalName=""14"" Priority=""15"" ColumnNum=""14""><columnName>Approval2Date</columnName><columnUIName>Approval 2 Date</columnUIName><columnType>Date</columnType><columnDBType>datetime</columnDBType><columnLengthSet>8</columnLengthSet><columnPK>N</columnPK><columnIdentity>N</columnIdentity><columnRequired>N</columnRequired></Column>" & _
		"</ColumnDefinition><TableName>TrainingRequest</TableName><TableCodeName>TrainingRequest</TableCodeName><ConnectionName>DatabaseDocument1</ConnectionName><AppShortName>ValvaTo</AppShortName></XMLDefinition>"

	''' <summary>
	''' Returns the definition string unchanged on every call and does no parsing or copying.
	''' Because .NET strings are immutable, no caller can alter the shared definition through the
	''' returned reference. Nothing shown writes to the field after its initializer, so every caller
	''' sees the same text for the life of the application domain.
	''' </summary>
	Public Shared Function GetXMLString() As String
		' The field is assigned once, when the shared members are first initialized, and is not
		' rebuilt on each call.
		Return _DefinitionString
	End Function

End Class

End Namespace
