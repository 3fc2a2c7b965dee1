' Runs commands against FSIO in order through one shared list. Callers fill an SCQueueStruct and
' pass it to Add_To_Queue, which stamps an ID and either appends it or places it after the leading
' run of high-priority items. ThreadCode loops until ForceShutDown and calls Process_Queue, which
' takes items from the front, dispatches each on its QType to an FSIO call, logs, and removes it.
' AddLock, RemoveLock and ReadLock guard the list: each operation waits in WaitForFreeLock under
' FlagLock for all three to clear, then sets its own. Waiting and pacing loops keep calling
' FSIO.Receive so incoming data is still read.
Imports Microsoft.VisualBasic
Imports System
Imports System.Net.Sockets
Imports System.Threading
Imports System.Collections
Imports Utility


Public Class SCAccess

    ''' <summary>
    ''' Holds boxed SCQueueStruct values, with index 0 always processed next and high-priority items
    ''' kept as a leading run.
    ''' </summary>
    Public Shared SCQueue As New ArrayList()
    ''' <summary>
    ''' When True, ThreadCode requests local aircraft on every fifth pass.
    ''' </summary>
    Public Shared EnableACScan As Boolean = False

    Public Enum Qtypes
        Open
        Close
        GetLocalAC
        WriteWx
        CreateStation
        SetModeCustom
        SetModeGlobal
        SetModeServer
        SetDynamicRate
        SendRotation
        SendMessage
        SendAcceleration
    End Enum

    ''' <summary>
    ''' Which fields are read depends on QType; for example, CreateStation uses StringData1 and
    ''' StringData2, SingleData1 to SingleData3, and IntData1 as a station index. Add_To_Queue
    ''' overwrites ID and PriorityHigh.
    ''' </summary>
    Public Structure SCQueueStruct
        Dim QType As Qtypes
        Dim StringData1 As String
        Dim StringData2 As String
        Dim StringData3 As String
        Dim SingleData1 As Single
        Dim SingleData2 As Single
        Dim SingleData3 As Single
        Dim IntData1 As Integer
        Dim IntData2 As Integer
        Dim IntData3 As Integer
        Dim ID As Double
        Dim PriorityHigh As Boolean
    End Structure

    ''' <summary>
    ''' Grows by 0.0000001 per added item, so the first item gets ID 0.0000001 and the second
    ''' 0.0000002.
    ''' </summary>
    Public Shared RunningIDTotal As Double = 0

    ''' <summary>
    ''' Each flag stays True while its operation works on SCQueue. Flags are cleared without holding
    ''' FlagLock.
    ''' </summary>
    Public Shared AddLock As Boolean = False
    Public Shared RemoveLock As Boolean = False
    Public Shared ReadLock As Boolean = False
    ''' <summary>
    ''' Held while a thread waits for the flags above to clear and sets its own, so two threads
    ''' cannot both find them clear and work on the queue at once.
    ''' </summary>
    Private Shared ReadOnly FlagLock As New Object

    ''' <summary>
    ''' Sleeps 1 ms per pass until all three flags are False. The counter reaches 200 after 200
    ''' passes, so FSIO.Receive runs on every 201st pass and incoming data keeps flowing during a
    ''' long wait.
    ''' </summary>
    Public Shared Sub WaitForFreeLock()
        Dim counter As Integer = 0

        'wait until no one else is adding an item and inserting it at the correct sorted location
        While AddLock Or RemoveLock Or ReadLock
            Thread.Sleep(1)
            If counter >= 200 Then
                counter = 0
                If Not FSIO Is Nothing Then FSIO.Receive()
            Else
                counter += 1
            End If
        End While
    End Sub

    ''' <summary>
    ''' Trace with TopPriority: [H,H,L] gives lastHigh 1, so the item is inserted at 2, giving
    ''' [H,H,new,L]. With [L,L], lastHigh stays 0, so the item lands at 1, behind the front item.
    ''' With zero or one items, the item is appended and marked low.
    ''' </summary>
    Public Shared Sub Add_To_Queue(ByVal InItem As SCQueueStruct, Optional ByVal TopPriority As Boolean = False)
        'if adding with highest priority, find the last item in the list with the SAME priority which is highest
        'we'll insert directly after it
        Try
            SyncLock FlagLock
                WaitForFreeLock()
                AddLock = True
            End SyncLock

            RunningIDTotal += 0.0000001
            InItem.ID = RunningIDTotal

            If TopPriority And SCQueue.Count > 1 Then
                Dim lastHigh As Integer
                Dim i As Integer

                lastHigh = 0
                For i = 0 To SCQueue.Count - 1
                    If SCQueue(i).PriorityHigh = True Then
                        lastHigh = i
                    Else
                        Exit For
                    End If
                Next i

                InItem.PriorityHigh = True
                SCQueue.Insert(lastHigh + 1, InItem)
            Else
                ' Non-top items are marked low, whatever the caller set.
                InItem.PriorityHigh = False
                SCQueue.Add(InItem)
            End If


            AddLock = False
        Catch ex As Exception
            ' Clearing the flag on failure keeps later callers from waiting forever.
            If AddLock Then AddLock = False
            Logging.AddMessage("SC Queue add failed: " & ex.Message, Utility.Logging.CategoryType.ErrorCategory)
        End Try
    End Sub

    ''' <summary>
    ''' An out-of-range index throws inside the Try. The flag is cleared and nothing is logged.
    ''' </summary>
    Public Shared Sub Remove_From_Queue(ByVal index As Integer)
        Try
            SyncLock FlagLock
                WaitForFreeLock()
                RemoveLock = True
            End SyncLock

            SCQueue.RemoveAt(index)

            RemoveLock = False
        Catch ex As Exception
            If RemoveLock Then RemoveLock = False
        End Try
    End Sub


    ''' <summary>
    ''' Runs until the list is empty, so items added meanwhile are handled in the same call. The 200
    ''' ms pause per item limits throughput to about five items a second.
    ''' </summary>
    Public Shared Sub Process_Queue()
        Dim SubCounter As Integer = 0
        Dim SubCount As Integer = 4

        While SCQueue.Count <> 0

            Try
                SyncLock FlagLock
                    WaitForFreeLock()
                    ReadLock = True
                End SyncLock

                Select Case SCQueue(0).QType
                    Case Qtypes.Open
                        ' Open connects without checking Connected; every other case checks it
                        ' first.
                        FSIO._Connect(True)
                    Case Qtypes.Close
                        If FSIO.Connected = True Then
                            FSIO._Disconnect()
                        End If

                    Case Qtypes.WriteWx
                        If FSIO.Connected = True Then
                            FSIO.SendMetar(SCQueue(0).StringData1, SCQueue(0).IntData1)
                        End If
                        ' This log line is written even when not connected, as are the ones for
                        ' SendMessage, the SetMode cases and SetDynamicRate.
                        Logging.AddMessage("Sent String: " & SCQueue(0).StringData1, Utility.Logging.CategoryType.FSWriteCategory)
                    Case Qtypes.CreateStation
                        If FSIO.Connected = True Then
                            FSIO.CreateStation(SCQueue(0).StringData1, SCQueue(0).StringData2, SCQueue(0).SingleData1, SCQueue(0).SingleData2, SCQueue(0).SingleData3)
                            ' A StringData1 shorter than four characters throws here. That sends
                            ' the item to the purge path before Generated is set.
                            Logging.AddMessage("Added station to FSX: " & SCQueue(0).StringData1.Substring(0, 4), Utility.Logging.CategoryType.FSWriteCategory)
                            WorldData.Station.StationData(SCQueue(0).IntData1).Generated = True
                        End If
                    Case Qtypes.SendMessage
                        If FSIO.Connected = True Then
                            FSIO.SendMessage(SCQueue(0).StringData1)
                        End If
                        Logging.AddMessage("Sent FSX message: " & SCQueue(0).StringData1, Utility.Logging.CategoryType.FSWriteCategory)
                    Case Qtypes.SetModeCustom
                        If FSIO.Connected = True Then
                            FSIO.SetModeCustom()
                        End If
                        Logging.AddMessage("Set Mode Custom", Utility.Logging.CategoryType.FSWriteCategory)
                    Case Qtypes.SetModeGlobal
                        If FSIO.Connected = True Then
                            FSIO.SetModeGlobal()
                        End If
                        Logging.AddMessage("Set Mode Global", Utility.Logging.CategoryType.FSWriteCategory)
                    Case Qtypes.SetModeServer
                        If FSIO.Connected = True Then
                            FSIO.SetModeServer()
                        End If
                        Logging.AddMessage("Set Mode Server", Utility.Logging.CategoryType.FSWriteCategory)
                    Case Qtypes.SetDynamicRate
                        ' The division is floating-point and then rounded to even when stored as
                        ' Integer: 50 gives 2.5, which becomes 2, and 70 gives 3.5, which becomes
                        ' 4.
                        Dim Result As Integer = SCQueue(0).IntData1 / 20
                        If FSIO.Connected = True Then
                            FSIO.SetDynamicRate(Result)
                        End If
                        Logging.AddMessage("Set dynamic rate: " & Result.ToString(), Utility.Logging.CategoryType.FSWriteCategory)
                    Case Qtypes.SendRotation
                        If FSIO.Connected = True Then
                            FSIO.SendRotation(SCQueue(0).SingleData1)
                        End If
                    Case Qtypes.SendAcceleration
                        If FSIO.Connected = True Then
                            FSIO.SendAcceleration(SCQueue(0).SingleData1)
                        End If
                End Select

                ' Must be cleared before Remove_From_Queue, which waits for all flags including
                ' this one; left set, that wait would never end.
                ReadLock = False

                Remove_From_Queue(0)

            Catch ex As Exception
                ' The failing front item is dropped so it is not retried forever. The logged count
                ' is taken before removal.
                ReadLock = False

                Dim Message As String = "SC Queue top-item purge: "
                Message &= "Total Count: " & SCQueue.Count
                Logging.AddMessage(Message & ex.Message, Utility.Logging.CategoryType.ErrorCategory)
                Remove_From_Queue(0)
            End Try


            ' SubCounter counts up to 4 over four items, so the fifth processed item triggers the
            ' request and the counter resets.
            If Not FSIO Is Nothing Then
                If SubCounter >= SubCount Then
                    Try
                        If FSIO.Connected = True Then
                            FSIO.Request_LocalAC()
                        End If
                    Catch e As Exception
                    End Try
                    SubCounter = 0
                Else
                    SubCounter += 1
                End If
            End If

            Thread.Sleep(200)
            FSIO.Receive()
        End While
    End Sub

    ''' <summary>
    ''' ForceShutDown is checked only at the top of each pass, so a long queue drain delays
    ''' shutdown.
    ''' </summary>
    Public Shared Sub ThreadCode()
        Thread.CurrentThread.Priority = ThreadPriority.Normal

        Dim SubCounter As Integer = 0
        Dim SubCount As Integer = 4
        Do Until ForceShutDown = True
            If Not FSIO Is Nothing Then
                ' Uses the same every-fifth-pass counting as Process_Queue, but it counts loop
                ' passes, not queue items.
                If EnableACScan = True Then
                    Try
                        If SubCounter >= SubCount Then
                            If FSIO.Connected = True Then
                                FSIO.Request_LocalAC()
                            End If
                            SubCounter = 0
                        Else
                            SubCounter += 1
                        End If
                    Catch ex As Exception
                        Logging.AddMessage("Problem requesting local aircraft: " & ex.Message, Utility.Logging.CategoryType.WarningCategory)
                    End Try
                End If

                Call Process_Queue()
            End If

            Thread.Sleep(300)
            Try
                ' Receive failures are logged as warnings and the loop keeps running.
                FSIO.Receive()
            Catch ex As Exception
                Logging.AddMessage("Receive problem: " & ex.Message, Utility.Logging.CategoryType.WarningCategory)
            End Try


        Loop
    End Sub

End Class
