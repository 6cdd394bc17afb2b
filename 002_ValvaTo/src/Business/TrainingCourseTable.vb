Imports System
Imports System.Runtime.Serialization
Imports BaseClasses
Imports BaseClasses.Data

Namespace Business


''' <summary>
''' The TrainingCourseTable class extends the BaseTrainingCourseTable
''' class.
''' </summary>
''' <remarks>
''' The TrainingCourseTable class is a Singleton class, meaning
''' that there exists only one instance of this object. The sole instance of 
''' the TrainingCourseTable class is accessed using the
''' <see cref="TrainingCourseTable.Instance" /> field.
''' </remarks>
<Serializable()> _
Public Class TrainingCourseTable
		Inherits BaseTrainingCourseTable
		Implements System.Runtime.Serialization.ISerializable, ISingleton

	''' <summary>
	''' Specifies what members should be serialized.
	''' </summary>
	Private Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements System.Runtime.Serialization.ISerializable.GetObjectData
			' The actual object stored in the session is TrainingCourseTableSerializationHelper.
			info.SetType(GetType(TrainingCourseTable.TrainingCourseTable_SerializationHelper))
	End Sub 'GetObjectData

	''' <summary>
	''' SerializationHelper is used to make sure that the Singleton property of the object
	''' is maintained even through serialization.  This object will get serialized instead 
	''' of the actual TrainingCourseTable object
	''' </summary>
	<Serializable()> _
	Private Class TrainingCourseTable_SerializationHelper
		Implements System.Runtime.Serialization.IObjectReference		
		
		''' <summary>
		''' When the TableSerializationHelper gets deserialized, the actual object
		''' stored in the session will be TrainingCourseTable.Instance
		''' </summary>
		 Public Overridable Function GetRealObject(ByVal context As StreamingContext) As Object Implements System.Runtime.Serialization.IObjectReference.GetRealObject
		   ' Every deserialized copy resolves to the existing shared Instance, so a second table
		   ' object never comes out of deserialization, and reference checks against Instance stay
		   ' true after a session round trip. GetObjectData writes no values, so any state kept on
		   ' the table object itself is not carried through serialization.
		   Return TrainingCourseTable.Instance
		 End Function 'GetRealObject
	End Class 'TrainingCourseTable_SerializationHelper

	''' <summary>
	''' There is only one instance of the TrainingCourseTable object
	''' and it is accesed through TrainingCourseTable.Instance
	''' </summary>
	public shared readonly Instance As TrainingCourseTable = New TrainingCourseTable()

	''' <summary>
	''' The constructor of the TrainingCourseTable object is made private so that
	''' only one instance of the object can be created.
	''' </summary>
	Private Sub New ()
	End Sub 'New

			
End Class  ' End of class

End Namespace
