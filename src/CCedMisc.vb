''' <summary>
''' Reads and writes two-dimensional tables as tab-separated text files, and fills a tips table from
''' a text file. Tables are indexed (column, row): SaveFile writes one line per row, and LoadFile
''' rebuilds that same layout, so a file written by one can be read back by the other. LoadFile
''' takes the column count from the first line and reports the last row index through LastElem.
''' Failures show a message box, and in LoadFile the whole program then ends.
''' </summary>
Module CCedMisc
#Region "Save/Load Array From File"
    '***********************************************************************
    '*** SaveFile                                                        ***
    '***                                                                 ***
    '*** Purpose:  Save an array to a text file                         ***
    '***********************************************************************
    Sub SaveFile(ByVal Table As Array, ByVal FileName As String)
        Dim tmpstring As String, FF As Integer, Row As Integer, i As Integer
        FF = FreeFile()
        FileOpen(FF, FileName, OpenMode.Output)
        ' Rows run along the second dimension and columns along the first, so each row becomes one
        ' tab-joined line.
        For Row = 0 To UBound(Table, 2) Step 1
            tmpstring = Table(0, Row)
            For i = 1 To UBound(Table, 1)
                tmpstring = tmpstring & vbTab & Table(i, Row)
            Next
            PrintLine(FF, tmpstring)
        Next
        FileClose(FF)
    End Sub

    '***********************************************************************
    '*** LoadFile                                                        ***
    '***                                                                 ***
    '*** Purpose: Load an existing file to a string array               ***
    '***                                                                 ***
    '*** Inputs: Table():     Results are stored here                   ***
    '***         FileName:    File name to open                         ***
    '*** Outputs: none                                                  ***
    '***********************************************************************
    Sub LoadFile(ByRef Table As Array, ByVal FileName As String, ByRef LastElem As Integer)
        Dim tmpstring() As String, FF As Integer, TempLine As String
        Dim i As Integer, p1 As String, p2 As String, Bound1 As Integer
        Dim TempArray(,) As String

        FF = FreeFile()
        On Error GoTo ErrorHan
        FileOpen(FF, FileName, OpenMode.Input)
        i = 0
        p1 = ""
        Dim J As Integer, K As Integer
        K = 0
        While Not EOF(FF)
            TempLine = LineInput(FF)

            J = 0
            p1 = ""
            For i = 1 To Len(TempLine)
                p2 = Mid(TempLine, i, 1)
                ' On a tab, the text collected so far is stored as one field. For example,
                ' "a<tab>b" stores "a" here and "b" after the loop, giving Bound1 = 1.
                If p2 = vbTab Then
                    If K = 0 Then ReDim Preserve tmpstring(J)
                    tmpstring(J) = p1
                    J = J + 1
                    p1 = ""
                    p2 = ""
                End If
                p1 = p1 & p2
            Next i
            ' Only the first line sets the field count. Later lines reuse that size, and a line
            ' with more tabs fails and goes to ErrorHan.
            If K = 0 Then
                ReDim Preserve tmpstring(J)
                ReDim TempArray(J, 0)
                Bound1 = J
            End If
            tmpstring(J) = p1
            ' ReDim Preserve can only grow the last dimension, which is why rows are kept in
            ' dimension 2.
            ReDim Preserve TempArray(Bound1, K)
            For J = 0 To Bound1
                TempArray(J, K) = tmpstring(J)
            Next

            K = K + 1
        End While
        Table = TempArray
        FileClose(FF)
        ' LastElem is the last row index, not the count; an empty file gives -1.
        LastElem = K - 1
        Exit Sub
ErrorHan:
        ' Any open or read failure shows this message, and the End statement that follows
        ' terminates the whole application.
        MsgBox("File corrupted or incorrect path specified", MsgBoxStyle.Critical, "File not found")
        End
    End Sub
#End Region

    Public Sub loadtips(ByVal Table As Array)
        Dim Row As Integer, TipLine As String
        On Error GoTo error01
        FileOpen(1, "tips.txt", OpenMode.Input)
        While (Not EOF(1))
            TipLine = LineInput(1)
            ' Table is an array reference, so writes here reach the caller's array. A file with
            ' more lines than Table has rows raises an error here and jumps to error01.
            Table(Row, 0) = TipLine
            Table(Row, 1) = TipLine
            Row = Row + 1
        End While
        FileClose(1)
        Exit Sub
error01:
        MsgBox("Tool Tips unavailible", MsgBoxStyle.Information, "File not found")
    End Sub

End Module
