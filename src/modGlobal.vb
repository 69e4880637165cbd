' Holds a shared FileSystemObject and four helpers that build fixed-width text columns by padding.
' The numeric helpers format with four decimals ("F4") in the current culture and pad on the left.
' The string helper trims and pads on the right. None of them truncate, so a value wider than the
' width comes back at full length.
Option Strict Off
Option Explicit On
Module modGlobal
    Public fso As New Scripting.FileSystemObject

    ''' <summary>
    ''' Right-aligns to 11 characters, e.g. 3.5 becomes "3.5000" and then gets 5 leading spaces.
    ''' </summary>
    Public Function txt(ByRef v As Double) As String

        Dim strng As String

        strng = v.ToString("F4")
        Do Until Len(strng) >= 11
            strng = " " & strng
        Loop

        txt = strng

    End Function
    ''' <summary>
    ''' Right-aligns an integer to width n, e.g. v=7, n=3 gives "  7".
    ''' </summary>
    Public Function ntxt(ByRef v As Short, ByRef n As Short) As String

        Dim strng As String

        strng = v.ToString()
        Do Until Len(strng) >= n
            strng = " " & strng
        Loop

        ntxt = strng

    End Function
    ''' <summary>
    ''' txt with a chosen width. With n=1 no padding happens, so -1 yields "-1.0000".
    ''' </summary>
    Public Function txtD(ByRef v As Double, ByRef n As Short) As String

        Dim strng As String

        strng = v.ToString("F4")
        Do Until Len(strng) >= n
            strng = " " & strng
        Loop

        txtD = strng

    End Function
    ''' <summary>
    ''' Left-aligns: the value is trimmed and then padded on the right to n characters.
    ''' </summary>
    Public Function txtS(ByRef v As String, ByRef n As Short) As String

        Dim strng As String

        strng = Trim(v)
        Do Until Len(strng) >= n
            strng = strng & " "
        Loop

        txtS = strng

    End Function
End Module
