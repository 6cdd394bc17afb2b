' Declares TrainingTypeRecord as a serializable subclass that adds nothing to
' BaseTrainingTypeRecord.
Imports System
Imports System.Data.SqlTypes
Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider
Imports BaseClasses.Utils
Imports ValvaTo.Business
Imports ValvaTo.Business.Utils

Namespace Business
	<Serializable()> Public Class TrainingTypeRecord
		Inherits BaseTrainingTypeRecord
        
	End Class
End Namespace
