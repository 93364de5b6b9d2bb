' Stand-in for the ThaiTranslite component that Form1 creates with CreateObject("ThaiTranslite").
' The real component can't be had here, so this small rule-based romanizer after the Royal Thai
' General System takes its place: no dictionary, no IPA, only the members that Form1 calls.
<System.Runtime.InteropServices.ProgId("ThaiTranslite")>
Public Class ThaiTranslite

    ' Each consonant with its value at the start and at the end of a syllable.
    Private Shared ReadOnly Letters As New Dictionary(Of Char, String())
    ' Vowel forms, longest first. _ stands for the initial consonant or cluster; a form marked *
    ' ends its syllable, and the bare _ reads "a" or "o" as the next consonant decides.
    Private Shared ReadOnly Vowels()() As String = Array.ConvertAll(Split("เ_ือ=uea เ_ีย=ia เ_าะ=o* เ_า=ao* เ_อ=oe* เ_ิ=oe เ_็=e เ_ะ=e* เ_=e " &
        "แ_็=ae แ_ะ=ae* แ_=ae โ_ะ=o* โ_=o ใ_=ai ไ_=ai _ัว=ua* _ั=a _ะ=a* _า=a _ำ=am* _ิ=i _ี=i _ึ=ue _ือ=ue* " &
        "_ื=ue _ุ=u _ู=u _อ=o _="), Function(form) Split(form, "="))
    Private Const Signs As String = "ะัาำิีึืุู็"

    Shared Sub New()
        For Each entry In Split("กk/k ขkh/k ฃkh/k คkh/k ฅkh/k ฆkh/k งng/ng จch/t ฉch/t ชch/t ซs/t ฌch/t ญy/n ฎd/t " &
            "ฏt/t ฐth/t ฑth/t ฒth/t ณn/n ดd/t ตt/t ถth/t ทth/t ธth/t นn/n บb/p ปp/p ผph/p ฝf/p พph/p ฟf/p ภph/p มm/m " &
            "ยy/i รr/n ลl/n วw/o ศs/t ษs/t สs/t หh/h ฬl/n อ/ ฮh/h")
            Letters(entry(0)) = Split(entry.Substring(1), "/")
        Next
    End Sub

    ' The stand-in has no dictionary, so there is nothing to load.
    Public Sub Initial(ByVal path As String)
    End Sub

    ''' <summary>
    ''' Returns the romanized text and its pronunciation joined by "#|#". With "sent" the text's
    ''' spaces part the words; with "word" the whole text is one word. "name" capitalizes each word.
    ''' </summary>
    Public Function Roman(ByVal text As String, ByVal prpN As String, ByVal oneword As String, ByVal outType As String) As String
        If oneword = "word" Then text = Replace(text, " ", "")
        Dim romans As New List(Of String), spells As New List(Of String)
        For Each word In text.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim spell As String = ""
            Dim r As String = RomanWord(word, spell)
            If prpN = "name" Then r = UCase(Left(r, 1)) & Mid(r, 2)
            romans.Add(r)
            spells.Add(spell)
        Next
        Return Join(romans.ToArray(), " ") & "#|#" & Join(spells.ToArray(), " ")
    End Function

    ''' <summary>
    ''' Writes each line of the UTF-8 file romanized to name_roman.txt beside it, after the Thai line
    ''' and a colon when cb is "include"; returns the written file's path.
    ''' </summary>
    Public Function RomanFile(ByVal fileName As String, ByVal prpN As String, ByVal oneword As String, ByVal cb As String) As String
        Return WriteLines(fileName, "_roman.txt", RomanLines(fileName, prpN, oneword, cb), False)
    End Function

    ''' <summary>
    ''' As RomanFile, with each field padded to the longest of its column, to name_romanfl.txt.
    ''' </summary>
    Public Function RomanFileFL(ByVal fileName As String, ByVal prpN As String, ByVal oneword As String, ByVal cb As String) As String
        Return WriteLines(fileName, "_romanfl.txt", RomanLines(fileName, prpN, oneword, cb), True)
    End Function

    Private Function RomanLines(ByVal fileName As String, ByVal prpN As String, ByVal oneword As String, ByVal cb As String) As List(Of String())
        Dim rows As New List(Of String())
        For Each line In File.ReadAllLines(fileName)
            Dim r As String = Split(Roman(line, prpN, oneword, "roman"), "#|#")(0)
            rows.Add(If(cb = "include", New String() {line, r}, New String() {r}))
        Next
        Return rows
    End Function

    Private Function WriteLines(ByVal fileName As String, ByVal ending As String, ByVal rows As List(Of String()), ByVal fixedLength As Boolean) As String
        Dim outName As String = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(fileName)), Path.GetFileNameWithoutExtension(fileName) & ending)
        Dim lines As New List(Of String), widths(1) As Integer
        For Each row In rows
            For c = 0 To row.Length - 1
                widths(c) = Math.Max(widths(c), row(c).Length)
            Next
        Next
        For Each row In rows
            If fixedLength Then
                For c = 0 To row.Length - 1
                    row(c) = row(c).PadRight(widths(c))
                Next
            End If
            lines.Add(Join(row, ":"))
        Next
        File.WriteAllLines(outName, lines)
        Return outName
    End Function

    ' Romanizes one word; spell gets its Thai syllables joined by "-". Tone marks are silent, and so
    ' is a letter under the silencing mark; what is not Thai passes through.
    Private Function RomanWord(ByVal word As String, ByRef spell As String) As String
        Dim s As String = "", at As New List(Of Integer)
        For i = 0 To word.Length - 1
            If "่้๊๋".IndexOf(word(i)) >= 0 Then Continue For
            If word(i) = "์"c AndAlso s <> "" Then
                ' The mark stands after a vowel sign written under or over its letter, as in ดิ์.
                Dim cut As Integer = If(s.Length > 1 AndAlso "ิุ".IndexOf(s(s.Length - 1)) >= 0, 2, 1)
                s = s.Remove(s.Length - cut)
                at.RemoveRange(at.Count - cut, cut)
            Else
                s &= word(i)
                at.Add(i)
            End If
        Next
        at.Add(word.Length)
        Dim roman As String = "", dash As Boolean = False, p As Integer = 0
        While p < s.Length
            Dim sound As String = ""
            Dim q As Integer = ReadSyllable(s, p, sound)
            If q > p Then
                roman &= sound
                spell &= If(dash, "-", "") & word.Substring(at(p), at(q) - at(p))
                dash = True
            Else
                q = p + 1
                If s(p) < "ก"c OrElse s(p) > "๛"c Then roman &= s(p)
                spell &= s(p)
                dash = False
            End If
            p = q
        End While
        Return roman
    End Function

    ' Reads the syllable at p into sound and returns where the next one starts, or p if none does.
    Private Function ReadSyllable(ByVal s As String, ByVal p As Integer, ByRef sound As String) As Integer
        For Each form In Vowels
            Dim pattern As String = form(0), vowel As String = form(1)
            Dim lead As Integer = pattern.IndexOf("_"c), after As String = pattern.Substring(lead + 1)
            Dim j As Integer = p + lead
            If Mid(s, p + 1, lead) <> pattern.Substring(0, lead) OrElse Not IsConsonant(s, j) Then Continue For
            Dim cluster As Boolean = IsCluster(s, j, lead > 0)
            Dim k As Integer = j + If(cluster, 2, 1)
            If Mid(s, k + 1, after.Length) <> after Then Continue For
            k += after.Length
            If after.EndsWith("อ") AndAlso IsSign(s, k) Then Continue For
            Dim open As Boolean = vowel.EndsWith("*")
            vowel = vowel.TrimEnd("*"c)
            If vowel = "" Then vowel = If(IsConsonant(s, k) AndAlso Not Starts(s, k), "o", "a")
            sound = If(cluster AndAlso s(j) = "ห"c, "", Letters(s(j))(0)) & If(cluster, Letters(s(j + 1))(0), "") & vowel
            If Not open AndAlso IsConsonant(s, k) AndAlso Not Starts(s, k) Then
                ' A final that repeats the vowel's last letter adds nothing, as in ไทย thai.
                If Not vowel.EndsWith(Letters(s(k))(1)) Then sound &= Letters(s(k))(1)
                k += 1
            End If
            Return k
        Next
        Return p
    End Function

    Private Function IsConsonant(ByVal s As String, ByVal k As Integer) As Boolean
        Return k < s.Length AndAlso Letters.ContainsKey(s(k))
    End Function

    ' A vowel sign written after its consonant; อ counts as one when it follows a consonant and
    ' no vowel sign follows it.
    Private Function IsSign(ByVal s As String, ByVal k As Integer) As Boolean
        If k >= s.Length Then Return False
        If s(k) = "อ"c Then Return k > 0 AndAlso IsConsonant(s, k - 1) AndAlso Not IsSign(s, k + 1)
        Return Signs.IndexOf(s(k)) >= 0
    End Function

    ' ร ล ว after ก ข ค ต ป พ make one cluster with a vowel after them, and so does a silent ห before
    ' ง ญ น ม ย ร ล ว.
    Private Function IsCluster(ByVal s As String, ByVal j As Integer, ByVal lead As Boolean) As Boolean
        Return IsConsonant(s, j + 1) AndAlso (lead OrElse IsSign(s, j + 2)) AndAlso
            ("กขคตปพ".IndexOf(s(j)) >= 0 AndAlso "รลว".IndexOf(s(j + 1)) >= 0 OrElse s(j) = "ห"c AndAlso "งญนมยรลว".IndexOf(s(j + 1)) >= 0)
    End Function

    ' Whether the consonant at k starts a syllable: a vowel sign follows it or its cluster, or one
    ' consonant follows that closes its syllable.
    Private Function Starts(ByVal s As String, ByVal k As Integer) As Boolean
        If IsSign(s, k + 1) OrElse IsCluster(s, k, False) Then Return True
        Return IsConsonant(s, k + 1) AndAlso Not IsSign(s, k + 2) AndAlso (Not IsConsonant(s, k + 2) OrElse Starts(s, k + 2))
    End Function
End Class
