' Holds the single shared EmployeeTable, whose private constructor runs BaseEmployeeTable's setup
' once for the Instance field that every static helper reads. Serialization writes only a helper
' type, and its GetRealObject returns Instance, so deserializing yields that same object rather
' than a copy.
Imports System
Imports System.Web
Imports System.Runtime.Serialization
Imports BaseClasses
Imports BaseClasses.Data

Imports ValvaTo.Business


Namespace Business


    <Serializable()> _
    Public Class EmployeeTable
        Inherits BaseEmployeeTable
        Implements ISerializable, BaseClasses.ISingleton

#Region "Constructor"

        Private Sub New()
        End Sub

        Public Shared ReadOnly Instance As EmployeeTable = New EmployeeTable()

#End Region

#Region "ISerializable Implementation"

        Private Sub Serialization(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializable.GetObjectData
            info.SetType(GetType(EmployeeTable_SerializationHelper))
        End Sub

        <Serializable()> _
        Private Class EmployeeTable_SerializationHelper
            Implements IObjectReference


            Public Overridable Function GetRealObject(ByVal context As StreamingContext) As Object Implements IObjectReference.GetRealObject
                Return EmployeeTable.Instance
            End Function
        End Class

#End Region


    End Class

End Namespace
