''' <summary>
''' Contract for a loadable module: a load call returning success, a module name and a load progress
''' value, plus a structure pairing a data object with a timestamp.
''' </summary>
Public Interface Module_Interface
    Function LoadModule() As Boolean
    ReadOnly Property modulename As String
    ReadOnly Property loadprogress As Integer

    Structure DataType
        Dim timestamp As Date
        Dim data As Object
    End Structure

End Interface
