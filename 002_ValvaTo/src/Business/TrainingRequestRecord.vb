Imports ValvaTo.Data
Imports ValvaTo.Business

Namespace Business

''' <summary>The TrainingRequestRecord object is a specialized business logic class that represents  
''' the TrainingRequest table in the ValvaTo database.</summary>
''' <remarks>This class wraps and extends the auto-generated BaseTrainingRequestRecord
''' class, and serves as a location for custom logic.</remarks>
<Serializable()> _
Public Class TrainingRequestRecord
    Inherits BaseTrainingRequestRecord


    ''' <summary>
    ''' Serializable applies to this class only, so instances serialize only if
    ''' BaseTrainingRequestRecord is serializable too.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

End Class

End Namespace
