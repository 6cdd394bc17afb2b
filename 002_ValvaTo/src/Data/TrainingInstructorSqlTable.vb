' Declares the concrete TrainingInstructor table class, which adds nothing to
' BaseTrainingInstructorSqlTable and only forwards its parameterless constructor to it.
Option Strict Off

Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider
Imports BaseClasses.Collections
Imports BaseClasses.Utils

Namespace Data

''' <summary>
''' An object reprsentation of the TrainingInstructor table
''' </summary>
Public Class TrainingInstructorSqlTable
	Inherits BaseTrainingInstructorSqlTable

	Public Sub New()
		MyBase.New()
	End Sub
End Class


End Namespace
