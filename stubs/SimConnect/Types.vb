' STAND-IN: the types of the simulator's SimConnect client library that FSInterface uses, written
' from FSInterface's calls. Not the real library.

Public Enum SIMCONNECT_DATATYPE
    INVALID
    INT32
    INT64
    FLOAT32
    FLOAT64
    STRING8
    STRING32
End Enum

Public Enum SIMCONNECT_PERIOD
    NEVER
    ONCE
    VISUAL_FRAME
    SIM_FRAME
    SECOND
End Enum

<Flags>
Public Enum SIMCONNECT_DATA_REQUEST_FLAG
    [DEFAULT] = 0
    CHANGED = 1
    TAGGED = 2
End Enum

Public Enum SIMCONNECT_DATA_SET_FLAG
    [DEFAULT] = 0
    TAGGED = 1
End Enum

Public Enum SIMCONNECT_SIMOBJECT_TYPE
    USER
    ALL
    AIRCRAFT
    HELICOPTER
    BOAT
    GROUND
End Enum

Public Enum SIMCONNECT_TEXT_TYPE
    SCROLL_BLACK
    SCROLL_WHITE
    SCROLL_RED
End Enum

''' <summary>
''' Carries only dwID, whereas the managed library's receive classes also hold dwSize and dwVersion.
''' The library's datatype and text-type enumerations have more members than these.
''' </summary>
Public Class SIMCONNECT_RECV
    Public dwID As UInteger
End Class

Public Class SIMCONNECT_RECV_OPEN
    Inherits SIMCONNECT_RECV
    Public szApplicationName As String
End Class

Public Class SIMCONNECT_RECV_EXCEPTION
    Inherits SIMCONNECT_RECV
    Public dwException As UInteger
End Class

Public Class SIMCONNECT_RECV_EVENT
    Inherits SIMCONNECT_RECV
    Public uEventID As UInteger
    Public dwData As UInteger
End Class

Public Class SIMCONNECT_RECV_SIMOBJECT_DATA
    Inherits SIMCONNECT_RECV
    Public dwRequestID As UInteger
    Public dwObjectID As UInteger
    Public dwDefineID As UInteger
    Public dwentrynumber As UInteger
    Public dwoutof As UInteger
    Public dwData As Object()
End Class

Public Class SIMCONNECT_RECV_SIMOBJECT_DATA_BYTYPE
    Inherits SIMCONNECT_RECV_SIMOBJECT_DATA
End Class

Public Class SIMCONNECT_RECV_WEATHER_OBSERVATION
    Inherits SIMCONNECT_RECV
    Public dwRequestID As UInteger
    Public szMetar As String
End Class
