Imports System
Imports System.IO
Imports Microsoft.VisualBasic

Public Class decodding

    Private m_pathin As String
    Private m_pathout As String
    Private m_pathkey1 As String
    Private m_pathkey2 As String
    Private m_pathkey3 As String
    Private m_decodeok As Boolean
    Private m_key1 As ArrayList
    Private m_key2 As ArrayList
    Private m_key3 As ArrayList


    ''' <summary>
    ''' Reverses codding.makecode: it subtracts the same three key bytes at the same cursor
    ''' positions and wraps the result back into 0..255. Because the three addends are summed, the
    ''' same three key files recover the input even if they are assigned to the key slots in a
    ''' different order.
    ''' </summary>
    Public Function makedecode() As Boolean
        Dim streamin As FileStream = Nothing
        Dim streamout As FileStream = Nothing
        Try
            m_decodeok = False

            Call readkey()

            streamin = New FileStream(m_pathin, FileMode.Open)
            streamout = New FileStream(m_pathout, FileMode.Create)
            Dim readin As BinaryReader = New BinaryReader(streamin)
            Dim writeout As BinaryWriter = New BinaryWriter(streamout)

            Dim i As Integer
            Dim ii1 As Integer
            Dim ii2 As Integer
            Dim ii3 As Integer
            Dim ikey1max As Integer
            Dim ikey2max As Integer
            Dim ikey3max As Integer

            Dim bar As Double
            Dim inc As Double

            Dim beh As Integer
            Dim asci As Byte


            ii1 = 0
            ii2 = 0
            ii3 = 0
            ' The cursors start at 0 and wrap exactly as in codding. Decoding therefore only lines
            ' up when the file is decoded from its first byte, using keys of the same lengths and
            ' contents.
            ikey1max = m_key1.Count - 1
            ikey2max = m_key2.Count - 1
            ikey3max = m_key3.Count - 1



            ' One progress step per hundredth of the file. For example, a 500-byte file gives inc
            ' = 5. This loop does not consult MainForm.stopping.
            inc = FileLen(m_pathin) / 100
            bar = inc
            For i = 0 To (FileLen(m_pathin) - 1)
                If bar < i Then
                    bar = bar + inc
                    MainForm.progressBar1.Value = MainForm.progressBar1.Value + 1
                End If

                beh = readin.ReadByte

                ' The difference can fall as low as 0 - 765, and the Integer holds it without
                ' overflow.
                beh = beh - m_key1.Item(ii1) - m_key2.Item(ii2) - m_key3.Item(ii3)

                ii1 = ii1 + 1
                If ii1 > ikey1max Then ii1 = 0
                ii2 = ii2 + 1
                If ii2 > ikey2max Then ii2 = 0
                ii3 = ii3 + 1
                If ii3 > ikey3max Then ii3 = 0


                ' Adds 256 until the value is non-negative, which takes at most three passes.
                ' Example: 124 - 100 - 50 - 30 = -56, and -56 + 256 = 200, the byte codding
                ' started from.
                Do Until beh >= 0
                    beh = beh + 256
                Loop

                asci = CType(beh, Byte)
                writeout.Write(asci)

            Next

            readin.Close()
            writeout.Close()
            streamout.Close()
            streamin.Close()
            If MainForm.checkBox2.Checked = False Then MessageBox.Show("Hotovo")
            m_decodeok = True
            MainForm.progressBar1.Value = 0
            Return m_decodeok
        Catch ex As Exception
            If streamin IsNot Nothing Then streamin.Close()
            If streamout IsNot Nothing Then streamout.Close()
            MsgBox("Chyba při vlastnám dešifrování" & vbCrLf & ex.Message)
            m_decodeok = False
            Return m_decodeok
        End Try
    End Function

    ''' <summary>
    ''' Fills m_key1, m_key2 and m_key3 in the same way as codding.readkey. The lists must hold the
    ''' same bytes here as when the file was encoded.
    ''' </summary>
    Private Sub readkey()
        Try
            Dim beh As Byte

            Dim stream As New FileStream(m_pathkey1, FileMode.Open)
            Dim readin As BinaryReader = New BinaryReader(stream)
            Dim i As Integer
            For i = 1 To FileLen(m_pathkey1)
                beh = readin.ReadByte

                m_key1.Add(beh)

            Next

            readin.Close()
            stream.Close()
            stream = New FileStream(m_pathkey2, FileMode.Open)
            readin = New BinaryReader(stream)

            For i = 1 To FileLen(m_pathkey2)
                beh = readin.ReadByte

                m_key2.Add(beh)

            Next
            readin.Close()
            stream.Close()
            stream = New FileStream(m_pathkey3, FileMode.Open)
            readin = New BinaryReader(stream)
            For i = 1 To FileLen(m_pathkey3)
                beh = readin.ReadByte

                m_key3.Add(beh)

            Next
            readin.Close()
            stream.Close()
        Catch ex As Exception
            MsgBox("Chyba při načítání klíčů" & vbCrLf & ex.Message)
            Throw
        End Try
    End Sub

    Public WriteOnly Property pathin() As String
        Set(ByVal Value As String)
            m_pathin = Value
        End Set
    End Property

    Public WriteOnly Property pathout() As String
        Set(ByVal Value As String)
            m_pathout = Value
        End Set
    End Property

    Public WriteOnly Property pathkey1() As String
        Set(ByVal Value As String)
            m_pathkey1 = Value
        End Set
    End Property

    Public WriteOnly Property pathkey2() As String
        Set(ByVal Value As String)
            m_pathkey2 = Value
        End Set
    End Property

    Public WriteOnly Property pathkey3() As String
        Set(ByVal Value As String)
            m_pathkey3 = Value
        End Set
    End Property


    Sub New()

        m_key1 = New ArrayList
        m_key2 = New ArrayList
        m_key3 = New ArrayList
    End Sub


End Class
