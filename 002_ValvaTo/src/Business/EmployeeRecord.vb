' Serializable employee record that adds nothing to BaseEmployeeRecord; its public parameterless
' constructor lets it be created directly.
Option Strict On
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.SqlDbType
Imports System.Web
Imports System.Web.UI
Imports BaseClasses.Web.UI
Imports BaseClasses.Data
Imports BaseClasses
Imports BaseClasses.Utils
Imports ValvaTo.Data

Namespace Business
    <SerializableAttribute()> _
    Public Class EmployeeRecord
        Inherits BaseEmployeeRecord

        Public Sub New()
        End Sub

    End Class

End Namespace
