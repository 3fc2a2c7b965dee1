Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches a form's controls by name and clicks them with the window messages a mouse click gives.
''' </summary>
Public Module UI

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).Single, T)
    End Function

    Public Sub ClickOn(ByVal target As Control)
        Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim at As New IntPtr(5 Or (5 << 16))
        wndProc.Invoke(target, {Message.Create(target.Handle, &H201, New IntPtr(1), at)})
        wndProc.Invoke(target, {Message.Create(target.Handle, &H202, IntPtr.Zero, at)})
    End Sub
End Module
