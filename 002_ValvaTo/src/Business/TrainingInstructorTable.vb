Option Strict On
Imports System.Web
Imports System.Runtime.Serialization

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider
Imports BaseClasses.Resources


Imports ValvaTo.Data

Namespace Business
''' <summary>
''' Singleton table. Serialization writes a helper type instead of table state, so deserializing
''' yields the existing Instance.
''' </summary>
<Serializable()> _
Public Class TrainingInstructorTable
    Inherits BaseTrainingInstructorTable
    Implements System.Runtime.Serialization.ISerializable, BaseClasses.ISingleton

#Region "Custom event handlers"

#End Region

#Region "ISerializable Members"

    ' The maintainer of this class should apply the SerializableAttribute
    ' to the class declaration in order for the formatter to know how to 
    ' serialize it (using reflection).

    Private Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializable.GetObjectData
        ' The type is swapped and no values are added, so no table data is serialized.
        info.SetType(GetType(TrainingInstructorTable_SerializationHelper))
    End Sub

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Private so that Instance is the only object of this class.
    ''' </summary>
    Private Sub New()
        MyBase.New()
        ' This prevents the class from being instantiated other than with the Instance static property.
    End Sub

#End Region

#Region "Instance"


    ' This factory property should always return the only singleton instance of this class
    ' in order to avoid moving mutable instance data to and from the Session
    Public Shared ReadOnly Instance As TrainingInstructorTable = New TrainingInstructorTable

#End Region

    ' Deserializes to the singleton instance of this table.
    <Serializable()> _
    Private Class TrainingInstructorTable_SerializationHelper
        Implements IObjectReference

        Public Overridable Function GetRealObject(ByVal context As StreamingContext) As Object Implements IObjectReference.GetRealObject
            ' Returns the live shared instance, so every deserialized reference points to the same
            ' object.
            Return TrainingInstructorTable.Instance
        End Function

    End Class

End Class
End Namespace
