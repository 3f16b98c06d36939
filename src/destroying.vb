Imports System
Imports System.IO
Imports Microsoft.VisualBasic

Public Class destroying

    Private m_path As String
    Private m_destroyok As Boolean
    Private m_key As ArrayList


    ''' <summary>
    ''' Overwrites the file at pathin, from its start, with as many System.Random bytes as it
    ''' already holds, then deletes it. The file length is unchanged until the delete. A missing
    ''' file is created empty by OpenOrCreate, gets no writes, and is then deleted.
    ''' </summary>
    Public Function destroy() As Boolean
        Dim streamin As FileStream = Nothing
        Try
            m_destroyok = False

            streamin = New FileStream(m_path, FileMode.OpenOrCreate)
            Dim writeout As BinaryWriter = New BinaryWriter(streamin)

            Dim i As Integer

            Dim bar As Double
            Dim inc As Double

            Dim asci As Byte

            inc = FileLen(m_path) / 100
            bar = inc

            Dim random As New Random

            ' Stopping mid-loop leaves the file partly overwritten and not deleted.
            For i = 0 To (FileLen(m_path) - 1)
                If MainForm.stopping = True Then Throw New OperationCanceledException
                If bar < i Then
                    bar = bar + inc
                    MainForm.progressBar1.Value = MainForm.progressBar1.Value + 1
                End If
                ' The upper bound of Random.Next is exclusive, so the values span the full byte
                ' range 0..255.
                asci = CType(random.Next(0, 256), Byte)
                writeout.Write(asci)
            Next

            writeout.Close()
            streamin.Close()
            m_destroyok = True
            ' If the delete throws, the catch still returns False even though m_destroyok was
            ' already set and the contents were already overwritten.
            File.Delete(m_path)
            MessageBox.Show("Hotovo")

            MainForm.progressBar1.Value = 0

            Return m_destroyok
        Catch ex As Exception
            If streamin IsNot Nothing Then streamin.Close()
            MsgBox("Chyba při vlastnám šifrování" & vbCrLf & ex.Message)
            m_destroyok = False
            Return m_destroyok
        End Try
    End Function

    Public WriteOnly Property pathin() As String
        Set(ByVal Value As String)
            m_path = Value
        End Set
    End Property

    Sub New()
        m_key = New ArrayList
    End Sub

End Class
