Imports System.IO
Imports System.Runtime.InteropServices
Module Compression
    ' decimal value is compress level
    ' second value can be left out and will be
    ' created for you, which is a bit slower. You
    ' CAN pass it though, and keep from running
    ' the operation.
    <DllImport("zlibwapi.dll", EntryPoint:="compress2")> _
    Private Function Compress2(<MarshalAs(UnmanagedType.LPArray, SizeParamIndex:=2)> ByVal dest() As Byte, _
    ByRef destLength As Integer, <MarshalAs(UnmanagedType.LPArray, SizeParamIndex:=4)> ByVal source() As Byte, ByVal sourceLength As _
    Integer, ByVal level As Integer) As Integer
    End Function


    ' ByRef data, ByRef tempBuffer
    Public Sub CompressBytes(ByRef data As Byte(), Optional ByRef tempBuffer As Byte() = Nothing)
        Dim startIndex As Long = UBound(data) + 1
        Dim returnValue As Integer
        Dim isPretempMade As Boolean

        If tempBuffer Is Nothing Then
            isPretempMade = False
        Else
            isPretempMade = True
        End If

        Dim newSize As Integer = UBound(data) + 1
        ' Worst-case zlib output bound, e.g. 1000 input bytes gives 1000 + 10 + 12 = 1022.
        newSize = CInt(newSize + newSize * 0.01 + 12)
        ReDim tempBuffer(newSize)

        ' newSize goes in as the buffer capacity and comes back as the actual compressed length.
        returnValue = Compress2(tempBuffer, newSize, data, UBound(data) + 1, 9) ' 1 is fast, 9 is small


        ' On any nonzero status, data is left uncompressed.
        If returnValue = 0 Then
            ' If the caller passed a buffer, it gets the trimmed result and data stays as is;
            ' otherwise the result replaces data.
            If isPretempMade Then
                ReDim Preserve tempBuffer(newSize - 1)
            Else
                ReDim data(newSize - 1)
                Array.Copy(tempBuffer, data, newSize)
                tempBuffer = Nothing
            End If
        Else
            'Error compressing data.
            Exit Sub
        End If
    End Sub
    ' ByRef data, ByRef tempBuffer
    Public Sub RafHeader(ByRef data() As Byte, Optional ByRef tempBuffer() As Byte = Nothing)
        ' This holds data.Length + 8 bytes, with the first eight kept for the header.
        ReDim tempBuffer(data.Length + 7)

        'Insert our data into the temp buffer, offset
        For n As Integer = 0 To data.Length - 1
            tempBuffer(n + 8) = data(n)
        Next

        'set our raf header
        tempBuffer(0) = &H5F
        tempBuffer(1) = &H52
        tempBuffer(2) = &H41
        tempBuffer(3) = &H46
        tempBuffer(4) = &H0
        tempBuffer(5) = &H86
        tempBuffer(6) = &HB9
        tempBuffer(7) = &H20

        'Now let's resize our data buffer, and copy our contents in
        ReDim data(tempBuffer.Length - 1)

        For n As Integer = 0 To tempBuffer.Length - 1
            data(n) = tempBuffer(n)
        Next
    End Sub

    Public Sub Commpress_Header(ByRef file() As Byte)
        Dim temp() As Byte = Nothing
        ' temp starts as Nothing, so the compressed bytes replace file before the header is added.
        CompressBytes(file, temp)
        RafHeader(file, temp)
    End Sub


End Module
