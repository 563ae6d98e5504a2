Imports System.Collections.Generic
Imports System.IO
Imports System.Windows.Forms
Imports Xunit

' One class, so the tests that change the current folder never run in parallel.
Public Class Form1Tests
    Implements IDisposable

    Const GameFile As String = "Cyberpunk2077.exe"
    Const PatternOffset As Integer = &H200
    ''' <summary>
    ''' The stub is read from the test output folder, so it doesn't depend on the current folder.
    ''' </summary>
    ReadOnly stub As Byte() = File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, GameFile))
    ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the folder from before the
    ''' switch, and Dispose can restore it.
    ''' </summary>
    ReadOnly startFolder As String = Environment.CurrentDirectory
    ReadOnly form As New Form1

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' The form uses the bare file name, so the game file and the search files resolve inside
        ' this fresh, empty temp folder.
        Environment.CurrentDirectory = folder
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Environment.CurrentDirectory = startFolder
        ' The recursive delete also removes every file the tests wrote.
        Directory.Delete(folder, True)
    End Sub

    Private Function Status() As String
        ' Find searches nested controls; indexing (0) throws if the name is missing.
        Return form.Controls.Find("TextBox1", True)(0).Text
    End Function

    ' The stand-in as AMD Patch should leave it: the pattern's first byte is 0xEB.
    Private Function PatchedStub() As Byte()
        Dim patched = CType(stub.Clone(), Byte())
        ' This is the only byte that differs from the stub, so a full-array comparison catches a
        ' write anywhere else.
        patched(PatternOffset) = &HEB
        Return patched
    End Function

    Private Sub Click(button As String)
        ' PerformClick runs the button's Click handler before returning, so the file can be
        ' checked right after.
        CType(form.Controls.Find(button, True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub StartShowsLogoDonatePictureAndIcon()
        Dim logo = CType(form.Controls.Find("PictureBox1", True)(0), PictureBox)
        Dim donate = CType(form.Controls.Find("PictureBox2", True)(0), PictureBox)
        Assert.Equal(New Drawing.Size(300, 103), logo.Image.Size)
        Assert.Equal(New Drawing.Size(64, 16), donate.Image.Size)
        Assert.NotSame(New Form().Icon, form.Icon)
    End Sub

    <Fact>
    Public Sub AmdPatchWritesPatchedByteOnly()
        File.WriteAllBytes(GameFile, stub)
        Click("btnAMDpatch")
        Assert.Equal(PatchedStub(), File.ReadAllBytes(GameFile))
        Assert.Equal("Patched", Status())
    End Sub

    <Fact>
    Public Sub OriginalRestoresPatchedFile()
        File.WriteAllBytes(GameFile, stub)
        Click("btnAMDpatch")
        Click("btnOriginal")
        Assert.Equal(&H75, File.ReadAllBytes(GameFile)(PatternOffset))
        Assert.Equal("Original", Status())
    End Sub

    <Fact>
    Public Sub AmdPatchLeavesPatchedFileAlone()
        Dim patched = PatchedStub()
        File.WriteAllBytes(GameFile, patched)
        Click("btnAMDpatch")
        Assert.Equal(patched, File.ReadAllBytes(GameFile))
        ' Status stays empty because the file already has 0xEB at the pattern's first byte.
        Assert.Equal("", Status())
    End Sub

    <Fact>
    Public Sub CheckFileExistsIsFalseWithoutGameFile()
        Assert.False(form.CheckFileExists(GameFile))
    End Sub

    <Fact>
    Public Sub FindOffsetRules()
        ' Test 67 shows the stub's byte here is 0x75, so the 16-byte pattern starts with 0x75.
        Dim pattern As New List(Of Byte)(stub.Skip(PatternOffset).Take(16))
        ' The leading 0x75 matches the pattern's first byte, then 0x2D breaks the match, so the
        ' search must restart and find the pattern at 2.
        File.WriteAllBytes("restart", New Byte() {&H75, &H2D}.Concat(pattern).ToArray())
        Assert.Equal("2", form.findOffset("restart", pattern))
        ' The pattern ends at the last byte of the file, and its offset comes back as "3".
        File.WriteAllBytes("atEnd", New Byte() {0, 0, 0}.Concat(pattern).ToArray())
        Assert.Equal("3", form.findOffset("atEnd", pattern))
        ' This file is cut off just before the pattern, so no match is found and the result is
        ' "0".
        File.WriteAllBytes("absent", stub.Take(PatternOffset).ToArray())
        Assert.Equal("0", form.findOffset("absent", pattern))
    End Sub
End Class
