Imports System.IO
''' <summary>
''' Shows and saves the connection settings that the other forms read from
''' C:\IxvaRen\SSO_Connect.txt, one KEY=value line each, in code page 874.
''' </summary>
Public Class Frm_Connextdatadass

    Private Sub Frm_Connextdatadass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads in code page 874, the same page Button1_Click writes, so the Thai values survive
        ' the round trip.
        Dim d As New StreamReader("C:\IxvaRen\SSO_Connect.txt", System.Text.Encoding.GetEncoding(874))
        Dim tmpreadline As String
        While d.Peek >= 0
            tmpreadline = d.ReadLine()
            ' Each TextBox's Tag holds its key. A line such as KEY=value fills the box whose Tag
            ' matches, and Substring skips the key and the "=". Lines with no matching Tag are
            ' ignored, and if a key appears twice the later line wins.
            For Each txt As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5}
                If tmpreadline.StartsWith(txt.Tag & "=") Then
                    txt.Text = tmpreadline.Substring(txt.Tag.Length + 1)
                End If
            Next
        End While
        d.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Overwrites the whole file (append is False) with exactly five lines, one per box in the
        ' same order, so any other lines the file held are lost.
        Dim sFile As New StreamWriter("C:\IxvaRen\SSO_Connect.txt", False, System.Text.Encoding.GetEncoding(874))
        For Each txt As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5}
            sFile.WriteLine(txt.Tag & "=" & txt.Text.Trim())
        Next
        sFile.Close()
        MsgBox("บันทึกข้อมูลสำเร็จ")
    End Sub
End Class
