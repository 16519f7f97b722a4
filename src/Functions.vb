' General helpers for a WinForms program: a capped message log in a TextBox, comparing and pruning
' files in a directory, UTF-8 Base64 conversion, opening a data folder and a wait that keeps the
' UI alive. DeleteIdenticalFiles relies on AreFilesIdentical to compare neighboring files.
' DeleteFilesAfter and DeleteIdenticalFiles both build a sorted array of entries that starts with
' an empty slot at index 0.
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Public Class Functions

#Region " Methods "

    Public Shared Sub AddMessage(
                            ByVal Message As String,
                            ByRef TxtBox As TextBox,
                            ByVal MakeEmpty As Boolean,
                            Optional ByVal KeepNumberOfLines As Integer = 50)

        If KeepNumberOfLines < 50 Then
            KeepNumberOfLines = 50
        End If

        If MakeEmpty Then
            TxtBox.Text = Message & vbCrLf
        Else

            If TxtBox.Lines.Length > KeepNumberOfLines Then
                Dim Lines() As String = TxtBox.Lines
                Array.Copy(Lines, Lines.Length - KeepNumberOfLines, Lines, 0, KeepNumberOfLines)
                ReDim Preserve Lines(KeepNumberOfLines - 1)
                TxtBox.Lines = Lines
            End If

            TxtBox.AppendText(Message & vbCrLf)
        End If

        TxtBox.ScrollToCaret()

    End Sub

    ''' <summary>
    ''' Reads both files fully as text and compares them with String.Compare, which is
    ''' culture-sensitive; a missing file throws.
    ''' </summary>
    Public Shared Function AreFilesIdentical(
            ByVal File1 As String,
            ByVal File2 As String) As Boolean

        ' Compare two files and return whether they are identical.

        Dim text1 As String
        Dim text2 As String

        text1 = File.ReadAllText(File1)
        text2 = File.ReadAllText(File2)
        If String.Compare(text1, text2) = 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Decodes Base64 to UTF-8 text; on any failure, such as invalid Base64, an error message is
    ''' returned in place of the text.
    ''' </summary>
    Public Shared Function Base64Decode(ByVal strData As String) As String

        ' Purpose : Takes the encoded string and gets its normal value.
        ' Inputs : strData -> encoded string.
        ' Outputs : Decoded normal string.

        Dim strResult As String
        Try
            Dim encoding As System.Text.UTF8Encoding = New System.Text.UTF8Encoding
            Dim decoder As System.Text.Decoder = encoding.GetDecoder()
            Dim arrayInput As Byte() = Convert.FromBase64String(strData)
            Dim arrayOutput As Char() = New Char(decoder.GetCharCount(arrayInput, 0, arrayInput.Length) - 1) {}

            decoder.GetChars(arrayInput, 0, arrayInput.Length, arrayOutput, 0)
            strResult = New String(arrayOutput)
        Catch ex As Exception
            strResult = "Error Is base64.Decode" & ex.Message
        End Try
        Return strResult
    End Function

    ''' <summary>
    ''' Any failure, including Nothing as input, comes back as an error message string rather than
    ''' an exception.
    ''' </summary>
    Public Shared Function Base64Encode(ByVal strData As String) As String
        ' Purpose : Takes the normal string nad convert to its base64 encoded string.
        ' Inputs : strData -> Takes the strData as a normal string value.
        ' Outputs : Returns its encoded base64 string.
        Dim strResult As String
        Try
            Dim bin(strData.Length - 1) As Byte
            strResult = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(strData))
        Catch ex As Exception
            strResult = "Error Is Base64.Encode" & ex.Message
        End Try
        Return strResult
    End Function

    Public Shared Sub DeleteFilesAfter(
            ByVal NumberOfDaysToKeep As Integer,
            ByVal NumberOfFilestoKeep As Integer,
            ByVal Path As String,
            ByVal FilePattern As String)

        ' Deletes files under a certain directory keeping only newest files

        Dim FileArray() As String
        Dim intCount As Integer
        Dim Element As String()

        intCount = 0
        ReDim FileArray(intCount)

        Dim fileEntries = New DirectoryInfo(Path).GetFiles(FilePattern)
        For Each File As FileInfo In fileEntries
            intCount = intCount + 1
            ReDim Preserve FileArray(intCount)
            ' Each entry is the file's age in whole days from its creation time, zero-padded to
            ' six digits, then a semicolon and the path, so a text sort orders files from newest
            ' to oldest.
            FileArray(intCount) = Format(DateDiff(DateInterval.Day, File.CreationTime, Now), "000000") & ";" & File.FullName()
        Next

        ' Index 0 stays Nothing and sorts first, so files sit at indices 1 upward and i is each
        ' file's rank by age.
        Array.Sort(FileArray)

        ' A file is deleted only when it is at least NumberOfDaysToKeep days old and its rank
        ' exceeds NumberOfFilestoKeep. Example: keeping 3 files and 7 days with ages 0, 2, 9, 10
        ' and 30 deletes ranks 4 and 5, while the 9-day file stays as rank 3.
        For i As Integer = UBound(FileArray) To 1 Step -1
            Element = Split(FileArray(i), ";")
            If CInt(Element(0)) >= NumberOfDaysToKeep And NumberOfFilestoKeep < i Then
                File.Delete(Element(1))
            End If
        Next

    End Sub

    Public Shared Sub DeleteIdenticalFiles(
            ByVal Path As String,
            ByVal FilePattern As String)

        ' Delete files under a certain directory if they are identical.

        Dim FileArray() As String
        Dim intCount As Integer

        intCount = 0
        ReDim FileArray(intCount)

        Dim fileEntries = New DirectoryInfo(Path).GetFiles(FilePattern)
        For Each File As FileInfo In fileEntries
            intCount = intCount + 1
            ReDim Preserve FileArray(intCount)
            FileArray(intCount) = File.FullName()
        Next

        Array.Sort(FileArray)

        ' After sorting by full path, neighbors are compared and the earlier of an identical pair
        ' is deleted, so in a run of identical files only the last in sort order survives; with a,
        ' b and c all equal, a and b go. The loop starts at 2 because index 0 is empty.
        For i = 2 To UBound(FileArray)
            If Functions.AreFilesIdentical(FileArray(i - 1), FileArray(i)) Then
                File.Delete(FileArray(i - 1))
            End If
        Next

    End Sub

    Public Shared Sub OpenFolder()

        ' A window titled with Program.Initials followed by " Data" is brought forward; when
        ' AppActivate throws, Explorer opens Program.Path instead.
        Try
            AppActivate(Program.Initials & " Data")
        Catch
            Dim procStartInfo As New ProcessStartInfo() With {
                .Arguments = Program.Path,
                .FileName = "explorer.exe",
                .WindowStyle = ProcessWindowStyle.Normal
            }
            System.Diagnostics.Process.Start(procStartInfo)
        End Try

    End Sub

    ''' <summary>
    ''' Waits in 100 ms steps, rounding up, and pumps the message loop after each step so the UI
    ''' keeps responding. Example: 250 ms gives three steps, 300 ms in all; zero or negative values
    ''' do not wait.
    ''' </summary>
    Public Shared Sub Suspend(ByVal MilliSeconds As Integer)

        Dim ModWaitCount As Integer = ((MilliSeconds + 99) \ 100)
        For iLoop As Integer = 1 To ModWaitCount
            System.Threading.Thread.Sleep(100)
            Application.DoEvents()
        Next iLoop

    End Sub

#End Region

End Class
