Public Class MainForm

    ' Read by the loops of codding and destroying; the work runs on this window's thread, so nothing sets it.
    Public stopping As Boolean

    ' Hands the paths in the text boxes to a new codding or decodding object (late bound: the two share no type).
    Private Function withpaths(ByVal job As Object) As Object
        job.pathin = textBoxIn.Text
        job.pathout = textBoxOut.Text
        job.pathkey1 = textBoxKey1.Text
        job.pathkey2 = textBoxKey2.Text
        job.pathkey3 = textBoxKey3.Text
        Return job
    End Function

    Private Sub buttonCode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonCode.Click
        withpaths(New codding).makecode()
    End Sub

    Private Sub buttonDecode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonDecode.Click
        withpaths(New decodding).makedecode()
    End Sub

    Private Sub buttonDestroy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonDestroy.Click
        Dim job As New destroying
        job.pathin = textBoxIn.Text
        job.destroy()
    End Sub

End Class
