' Encrypts or decrypts the text in tb_out in place with a repeating-key shift cipher over the
' 33-letter Russian alphabet, then shows a byte-entropy figure for the result in Label3. Each
' button handler keeps only the Cyrillic letters of the key before calling crypt or DeCrypt. Both
' directions output upper-case letters, so decrypting with the same key restores the text in upper
' case.
Imports System.Text.RegularExpressions
Imports System.Text

Public Class Programm

    Private Sub tb_crypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_crypt.Click
        ' The filtered key is written back to tb_key here, while the decrypt handler filters only
        ' the value it passes.
        tb_key.Text = Regex.Replace(tb_key.Text, "[^а-яА-Я]", "")
        tb_out.Text = crypt(tb_key.Text, tb_out.Text)
        Label3.Text = "CR, Entropy: " + getEntopyPercent(tb_out.Text)
    End Sub


    Private Sub bt_de_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_de.Click
        tb_out.Text = DeCrypt(Regex.Replace(tb_key.Text, "[^а-яА-Я]", ""), tb_out.Text)
        Label3.Text = "DE, Entropy: " + getEntopyPercent(tb_out.Text)
    End Sub


    Private Function crypt(ByVal key As String, ByVal text As String) As String

        Dim shifr, st_key, temp As String
        Dim tbl_lang(,) As String
        Dim Gnum, Pos, I, z, Pow As Integer

        shifr = text
        temp = ""
        st_key = "АБВГДЕЁЖЗИЙКЛМНОПРСТУФХЦЧШЩЪЫЬЭЮЯ"
        key = key.ToUpper
        Pow = st_key.Length - 1
        ReDim tbl_lang(Pow, Pow)
        Gnum = 0

        For z = 0 To Pow
            For I = 0 To Pow
                Pos = I + z + 1
                If (Pos > Pow + 1) Then
                    Pos = Pos - (Pow + 1)
                End If
                tbl_lang(z, I) = Mid(st_key, Pos, 1)
            Next I
        Next z

        For I = 0 To shifr.Length - 1
            ' Characters outside the alphabet are copied unchanged and do not advance the key
            ' position Gnum, and the lookup ignores case.
            If InStr(st_key, Mid(shifr, I + 1, 1), CompareMethod.Text) = 0 Then
                temp = temp + Mid(shifr, I + 1, 1)
            Else
                If Gnum > Len(key) - 1 Then Gnum = 0
                ' For example, 'Я' (index 32) with key letter 'Г' (index 3) gives (32 + 3) mod 33
                ' = 2, which is 'В'.
                temp = temp + tbl_lang(InStr(st_key, Mid(shifr, I + 1, 1), CompareMethod.Text) - 1, InStr(st_key, Mid(key, (Gnum) + 1, 1), CompareMethod.Text) - 1)
                Gnum = Gnum + 1
            End If
        Next I
        Return temp
    End Function


    Private Function DeCrypt(ByVal key As String, ByVal text As String) As String


        Dim shifr, ArrIdxKey, arr_0path, temp, Letter As String
        Dim tbl_lang(,) As String
        Dim Gnum, I, rt, z, Pow As Integer

        shifr = text
        ArrIdxKey = ""
        arr_0path = "АБВГДЕЁЖЗИЙКЛМНОПРСТУФХЦЧШЩЪЫЬЭЮЯ"
        Pow = arr_0path.Length - 1
        ReDim tbl_lang(Pow, Pow)

        Gnum = 0
        ArrIdxKey = text
        Gnum = 0
        temp = ""
        Letter = ""

        For I = 0 To Len(ArrIdxKey) - 1
            Letter = Mid(ArrIdxKey, I + 1, 1)
            If InStr(arr_0path, Mid(ArrIdxKey, I + 1, 1), CompareMethod.Text) > 0 Then
                If Len(key) - 1 < Gnum Then Gnum = 0
                rt = InStr(arr_0path, Mid(key, (Gnum) + 1, 1), CompareMethod.Text)
                z = InStr(arr_0path, Mid(ArrIdxKey, I + 1, 1), CompareMethod.Text)
                ' This uses 1-based positions, so the plain letter is cipher minus key plus one,
                ' wrapped by 33. For example, 'В' (3) with 'Г' (4) gives 0, which becomes 33, 'Я'.
                Pow = z - rt + 1
                If Pow < 1 Then Pow = Len(arr_0path) + Pow
                temp = temp + Mid(arr_0path, Pow, 1)
                Gnum = Gnum + 1
            Else
                temp = temp + Mid(ArrIdxKey, I + 1, 1)
            End If
        Next I
        Return temp
    End Function


    <System.Reflection.Obfuscation(Feature:="DllExport")> _
    Public Shared Function getEntopyPercent(ByVal p1 As String) As String

        Dim s1 As Byte() = Encoding.UTF8.GetBytes(p1)
        Dim s As Double

        Dim i As Long = s1.Length
        Dim b(255) As Long
        ' Counts how often each byte value occurs in the UTF-8 encoding, where each Cyrillic
        ' letter takes two bytes.
        For Each e As Byte In s1
            For j = 0 To 255
                If e = j Then
                    b(j) += 1
                End If
            Next
        Next
        Dim c(255) As Double
        For z = 0 To 255
            If b(z) <> 0 Then
                c(z) = Math.Log(b(z) / i, 2) ' 2^c = (b/i)
                If c(z) < 0 Then c(z) *= -1 * b(z)
            End If
        Next
        s = 0
        For Each t As Double In c
            s += t
        Next
        ' The sum of -count·log2(count/n) is divided by the 8-bit-per-byte maximum and subtracted
        ' from 100, so lower entropy gives a higher figure. For "ab", 2/16 gives 87.5%.
        s = 100 - (s / (i * 8)) * 100
        Return s.ToString + "%"
    End Function

End Class
