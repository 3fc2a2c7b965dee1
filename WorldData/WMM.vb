Imports System.IO

''' <summary>
''' The World Magnetic Model read from its coefficient file: a header line (epoch, model name,
''' date), then "n m g h dg dh" lines up to the end marker, a line of nines.
''' </summary>
Public Class WMM

    Public Structure Coefficient
        Dim N As Integer
        Dim M As Integer
        Dim G As Double
        Dim H As Double
        Dim DG As Double
        Dim DH As Double
    End Structure

    Public Epoch As Double
    Public ModelName As String
    Public Coefficients As New List(Of Coefficient)

    Public Sub New(ByVal path As String)
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Dim lines = File.ReadAllLines(path)
        Dim header = lines(0).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Epoch = Double.Parse(header(0), inv)
        ModelName = header(1)
        For Each line In lines.Skip(1)
            If line.StartsWith("9999") Then Exit For
            Dim f = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If f.Length < 6 Then Continue For
            Coefficients.Add(New Coefficient With {.N = CInt(f(0)), .M = CInt(f(1)), .G = Double.Parse(f(2), inv), .H = Double.Parse(f(3), inv),
                                                   .DG = Double.Parse(f(4), inv), .DH = Double.Parse(f(5), inv)})
        Next
    End Sub
End Class
