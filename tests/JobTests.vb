' The three jobs, run as the program joins them: through the buttons of the default MainForm.
Public Class JobTests
    Implements IDisposable

    Private Shared ReadOnly plain As Byte() = {10, 200, 255, 0, 128, 77, 3}
    Private Shared ReadOnly key1 As Byte() = {1, 2}
    Private Shared ReadOnly key2 As Byte() = {100, 150, 250}
    Private Shared ReadOnly key3 As Byte() = {255, 7, 9, 11, 13}
    ' plain + key1 + key2 + key3 modulo 256, each key repeated from its start.
    Private Shared ReadOnly coded As Byte() = {110, 103, 3, 113, 36, 72, 111}

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly form As MainForm = My.MyProject.Forms.MainForm

    Public Sub New()
        Directory.CreateDirectory(folder)
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
    End Sub

    Private Function put(ByVal name As String, ByVal bytes As Byte()) As String
        Dim file As String = Path.Combine(folder, name)
        If bytes IsNot Nothing Then IO.File.WriteAllBytes(file, bytes)
        Return file
    End Function

    ' Fills the window's boxes; the output file goes into the test's folder.
    Private Sub fill(ByVal input As Byte())
        form.textBoxIn.Text = put("in", input)
        form.textBoxOut.Text = put("out", Nothing)
        form.textBoxKey1.Text = put("key1", key1)
        form.textBoxKey2.Text = put("key2", key2)
        form.textBoxKey3.Text = put("key3", key3)
    End Sub

    ' Runs the work while a timer closes each message box it shows; returns how many there were.
    Private Function boxes(ByVal work As Action) As Integer
        Dim count As Integer = 0
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each shown As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                           If shown IsNot form Then
                                               count += 1
                                               shown.Close()
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            work()
        End Using
        Return count
    End Function

    <Fact>
    Public Sub EncryptAddsTheKeysAndSaysHotovo()
        fill(plain)
        form.checkBox2.Checked = False
        Assert.Equal(1, boxes(AddressOf form.buttonCode.PerformClick))
        Assert.Equal(coded, IO.File.ReadAllBytes(form.textBoxOut.Text))
        Assert.Equal(0, form.progressBar1.Value)
    End Sub

    <Fact>
    Public Sub DecryptGivesBackTheInputSilentlyWhenChecked()
        fill(coded)
        form.checkBox2.Checked = True
        Assert.Equal(0, boxes(AddressOf form.buttonDecode.PerformClick))
        Assert.Equal(plain, IO.File.ReadAllBytes(form.textBoxOut.Text))
    End Sub

    <Fact>
    Public Sub DestroyDeletesTheFile()
        form.textBoxIn.Text = put("secret", plain)
        Assert.Equal(1, boxes(AddressOf form.buttonDestroy.PerformClick))
        Assert.False(IO.File.Exists(form.textBoxIn.Text))
    End Sub

    <Fact>
    Public Sub EncryptWithAMissingKeyFileFails()
        Dim job As New codding With {.pathin = put("in", plain), .pathout = put("out", Nothing),
            .pathkey1 = put("key1", key1), .pathkey2 = put("missing", Nothing), .pathkey3 = put("key3", key3)}
        Dim ok As Boolean = True
        ' One box for the key that can't be read, one for the encryption that then fails.
        Assert.Equal(2, boxes(Sub() ok = job.makecode()))
        Assert.False(ok)
    End Sub

    <Fact>
    Public Sub StoppingCancelsEncryptAndDestroyAndFreesTheFiles()
        fill(plain)
        form.stopping = True
        Try
            ' Each shows its error box, writes nothing and leaves its files free.
            Assert.Equal(1, boxes(AddressOf form.buttonCode.PerformClick))
            Assert.Empty(IO.File.ReadAllBytes(form.textBoxOut.Text))
            IO.File.Open(form.textBoxOut.Text, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
            Assert.Equal(1, boxes(AddressOf form.buttonDestroy.PerformClick))
            IO.File.Open(form.textBoxIn.Text, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
            Assert.Equal(plain, IO.File.ReadAllBytes(form.textBoxIn.Text))
        Finally
            form.stopping = False
        End Try
    End Sub

End Class
