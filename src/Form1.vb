' Toggles a patch on an executable in the working directory by swapping two 16-byte sequences that
' differ only in their first byte. Each button checks that the file exists, then findOffset
' returns the start offset of the sequence expected to be there as a hex string, and Patch writes
' the other sequence over it in place. A result of "0" is treated as not found, so nothing is
' written.
Imports System.IO

Public Class Form1
    Dim oldsource As New List(Of Byte) From {&H75, &H2D, &H33, &HC9, &HB8, &H1, &H0, &H0, &H0, &HF, &HA2, &H8B, &HC8, &HC1, &HF9, &H8}
    Dim oldsourcebyte() As Byte = oldsource.ToArray
    ''' <summary>
    ''' Only the first byte differs from oldsource, so patching and restoring overwrite the same 16
    ''' bytes.
    ''' </summary>
    Dim newsource As New List(Of Byte) From {&HEB, &H2D, &H33, &HC9, &HB8, &H1, &H0, &H0, &H0, &HF, &HA2, &H8B, &HC8, &HC1, &HF9, &H8}
    Dim newsourcebyte() As Byte = newsource.ToArray
    ''' <summary>
    ''' Holds the hex offset from the last search; each click overwrites it.
    ''' </summary>
    Dim foundoffset As String = ""

    Private Sub btnOriginal_Click(sender As Object, e As EventArgs) Handles btnOriginal.Click

        If CheckFileExists("Cyberpunk2077.exe") Then
            ' Only a file that is already patched contains this sequence, so an unpatched file
            ' yields "0" and is left alone.
            foundoffset = findOffset("Cyberpunk2077.exe", newsource)

            If foundoffset = Hex(0) Then
            Else
                ' Adding "&H" turns the hex string back into a number, so "1A2B" becomes 6699, the
                ' byte position where writing starts.
                Call Patch("Cyberpunk2077.exe", CLng(Val("&H" & foundoffset)), oldsourcebyte)
                TextBox1.Text = "Original"
            End If
        Else
            MsgBox("Cyberpunk2077.exe not found in same folder/directory!")
        End If
    End Sub

    Private Sub btnAMDpatch_Click(sender As Object, e As EventArgs) Handles btnAMDpatch.Click

        If CheckFileExists("Cyberpunk2077.exe") Then
            ' Once patched, this sequence is gone, so a second click finds nothing and writes
            ' nothing.
            foundoffset = findOffset("Cyberpunk2077.exe", oldsource)

            If foundoffset = Hex(0) Then
            Else
                Call Patch("Cyberpunk2077.exe", CLng(Val("&H" & foundoffset)), newsourcebyte)
                TextBox1.Text = "Patched"
            End If
        Else
            MsgBox("Cyberpunk2077.exe not found in same folder/directory!")
        End If
    End Sub

    Function CheckFileExists(strFileName As String)
        Dim strItem As String
        ' Dir returns the name if the file exists and an empty string if it does not, resolving
        ' the name against the current directory.
        strItem = Dir(strFileName)
        If strItem = "" Then
            CheckFileExists = False
        Else
            CheckFileExists = True
        End If

    End Function

    Private Sub Patch(ByVal TargetFile As String, ByVal FileOffset As Long, ByVal NewValue() As Byte)
        Try

            Dim InputFile As BinaryReader

            Dim ByteOut As Byte

            ' The stream overwrites bytes at the given position without changing the file length.
            InputFile = New BinaryReader(File.Open(TargetFile, FileMode.Open))
            InputFile.BaseStream.Position = FileOffset

            For Each ByteOut In NewValue
                If ByteOut.ToString <> String.Empty Then
                    InputFile.BaseStream.WriteByte(ByteOut)
                Else
                    Exit For
                End If
            Next

            InputFile.Close()

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns the hex start offset of the first full match of pattern, or "0" when the scan
    ''' reaches the end of the file.
    ''' </summary>
    Function findOffset(ByVal filename As String, pattern As List(Of Byte)) As String
        Dim addressFirst As Integer = 0
        Dim addressFinal As Integer = 0

        Dim findMatchIndex As Integer = 0
        Dim totalStreamLength As Integer = 0

        Using reader As New BinaryReader(File.Open(filename, FileMode.Open))
            findMatchIndex = 0
            Dim matchIndex As Integer = 1

            totalStreamLength = reader.BaseStream.Length

            ' matchIndex is the 1-based position in pattern of the next expected byte, and
            ' addressFirst is where the current partial match began.
            While findMatchIndex < totalStreamLength
                Dim b As Byte = reader.ReadByte
                If b = pattern(matchIndex - 1) Then
                    If matchIndex = 1 Then
                        addressFirst = findMatchIndex
                    End If

                    ' For a 16-byte match starting at 0x1A2B, this is reached at 0x1A3A and the
                    ' loop exits before findMatchIndex is incremented, which the check after the
                    ' loop relies on.
                    If matchIndex = pattern.Count Then
                        addressFinal = findMatchIndex
                        Exit While
                    End If
                    matchIndex += 1
                Else
                    If matchIndex > 1 Then
                        matchIndex = 1
                        ' After a broken partial match, the current byte is rechecked as a
                        ' possible new start so it is not skipped.
                        If b = pattern(0) Then
                            addressFirst = findMatchIndex
                            matchIndex = 2
                        End If
                    End If
                End If
                findMatchIndex += 1
            End While
        End Using

        ' Only a scan that read every byte leaves findMatchIndex equal to the length.
        If findMatchIndex = totalStreamLength Then
            Return Hex(0)
        End If


        Return Hex(addressFirst)
    End Function


    ''' <summary>
    ''' Works like findOffset, but it does not recheck the byte that broke a partial match, and it
    ''' has no not-found check.
    ''' </summary>
    Function findOffset2(ByVal filename As String, pattern As List(Of Byte)) As String
        Dim addressFirst As Integer = 0
        Dim addressFinal As Integer = 0

        Using reader As New BinaryReader(File.Open(filename, FileMode.Open))
            Dim findMatchIndex As Integer = 0
            Dim matchIndex As Integer = 1
            Dim totalStreamLength As Integer = reader.BaseStream.Length

            While findMatchIndex < totalStreamLength
                Dim b As Byte = reader.ReadByte
                If b = pattern(matchIndex - 1) Then

                    If matchIndex = 1 Then
                        addressFirst = findMatchIndex
                    End If

                    If matchIndex = pattern.Count Then
                        addressFinal = findMatchIndex
                        Exit While
                    End If

                    matchIndex += 1

                Else
                    If matchIndex > 1 Then
                        matchIndex = 1
                    End If
                End If
                findMatchIndex += 1
            End While
        End Using

        Return Hex(addressFirst)
    End Function


    Private Sub llBELVILOR_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llBELVILOR.LinkClicked
        Process.Start("https://video.example/channel/vallalia")
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Process.Start("https://vallalia.example/buy-a-coffee-for-vallalia/")
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        MsgBox("This will re-enable SMT once again and fully utilize 8 core and above SMT for AMD Ryzen CPUs after official v1.05 hotfix/patch.", vbOKCancel,
                           "Information about CPHexEdit.exe")
    End Sub
End Class
