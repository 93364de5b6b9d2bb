' A Windows form that turns Thai text into romanized or IPA output through a late-bound COM object
' created from the "ThaiTranslite" ProgID and initialized at load. Every change to Source runs
' Roman, which turns the menu check states into option strings, calls the object's Roman method
' and splits its reply between Target and Spell. The file menu items build the same option strings
' plus a copy flag and pass a chosen file name to RomanFile or RomanFileFL, then show the returned
' string. The public fields are shared scratch state that each handler rewrites before calling the
' object.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Public Class Form1

    ''' <summary>
    ''' Clearing Source raises TextChanged, so Roman runs once more on the empty text and rewrites
    ''' Target with whatever the object returns for it.
    ''' </summary>
    Private Sub Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear.Click
        Target.Text = ""
        Source.Text = ""
    End Sub

    ''' <summary>
    ''' Clipboard.SetText rejects an empty string, hence the guard when only Target is copied; the
    ''' combined form is never empty because of the colon, e.g. Source "X" and Target "Y" give
    ''' "X:Y".
    ''' </summary>
    Private Sub Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copy.Click
        If CopyBothThaiAndRomanToolStripMenuItem.Checked = False Then
            If Target.Text <> "" Then My.Computer.Clipboard.SetText(Target.Text)
            Target.SelectAll()
        Else
            My.Computer.Clipboard.SetText(Source.Text & ":" & Target.Text)
            Target.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Copies only Target whatever the copy-both option says; selecting from 0 for the full length
    ''' selects all, as the button does.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click

        If Target.Text <> "" Then My.Computer.Clipboard.SetText(Target.Text)
        Target.Select(0, Target.Text.Length)
    End Sub

    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        Target.Text = ""
        Source.Text = ""
    End Sub

    ''' <summary>
    ''' Replacing Source raises TextChanged, so pasted text is romanized at once.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click

        Source.Text = My.Computer.Clipboard.GetText

    End Sub
    ''' <summary>
    ''' Declared without a type, so this is Object and every call on it is late-bound and resolved
    ''' only at run time.
    ''' </summary>
    Public objTTranslite
    ''' <summary>
    ''' The option fields are overwritten from the menu checks before each object call, so the
    ''' "name" set at load never reaches a call unchanged.
    ''' </summary>
    Public PrpN As String
    ''' <summary>
    ''' LeftT and RightT are written only by DivideStr.
    ''' </summary>
    Public LeftT As String
    Public RightT As String
    Public Oneword As String
    Public OutType As String
    Public OutText As String
    ''' <summary>
    ''' Roman and both file handlers depend on the object created and initialized here with the
    ''' executable's folder.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PrpN = "name"
        objTTranslite = CreateObject("ThaiTranslite")
        objTTranslite.Initial(Application.StartupPath)

    End Sub


    ''' <summary>
    ''' End stops the process immediately, without the normal form-closing sequence.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub


    ''' <summary>
    ''' The dialog starts from Source's font and color; the choice is applied to Source and Spell
    ''' but not to Target.
    ''' </summary>
    Private Sub ThaiFontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThaiFontToolStripMenuItem.Click
        FontDialog1.ShowColor = True

        FontDialog1.Font = Source.Font

        FontDialog1.Color = Source.ForeColor
        If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Source.Font = FontDialog1.Font
            Source.ForeColor = FontDialog1.Color
            Spell.Font = FontDialog1.Font
            Spell.ForeColor = FontDialog1.Color
        End If
    End Sub


    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    ''' <summary>
    ''' Each handler of a pair sets both items so only one stays checked; output is not recomputed
    ''' until Source changes again.
    ''' </summary>
    Private Sub IPAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IPAToolStripMenuItem.Click
        RomanizationToolStripMenuItem.Checked = False
        IPAToolStripMenuItem.Checked = True
    End Sub

    Private Sub RomanizationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RomanizationToolStripMenuItem.Click
        RomanizationToolStripMenuItem.Checked = True
        IPAToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Only the fixed-length file handler reads the Windows-874 item.
    ''' </summary>
    Private Sub Window874ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Window874ToolStripMenuItem.Click
        UnicodeToolStripMenuItem.Checked = False
        Window874ToolStripMenuItem.Checked = True
    End Sub

    Private Sub UnicodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnicodeToolStripMenuItem.Click
        UnicodeToolStripMenuItem.Checked = True
        Window874ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Read by Copy and turned into the "include"/"ignore" flag passed to the file calls.
    ''' </summary>
    Private Sub CopyBothThaiAndRomanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyBothThaiAndRomanToolStripMenuItem.Click

        If CopyBothThaiAndRomanToolStripMenuItem.Checked = False Then
            CopyBothThaiAndRomanToolStripMenuItem.Checked = True
        Else
            CopyBothThaiAndRomanToolStripMenuItem.Checked = False
        End If
    End Sub

    Private Sub ProperNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProperNameToolStripMenuItem.Click
        If ProperNameToolStripMenuItem.Checked = False Then
            ProperNameToolStripMenuItem.Checked = True
        Else
            ProperNameToolStripMenuItem.Checked = False
        End If

    End Sub

    Private Sub InputAsOneWordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputAsOneWordToolStripMenuItem.Click
        If InputAsOneWordToolStripMenuItem.Checked = False Then
            InputAsOneWordToolStripMenuItem.Checked = True
        Else
            InputAsOneWordToolStripMenuItem.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Unchecking also clears Spell, because Roman stops writing to it while the option is off.
    ''' </summary>
    Private Sub ShowPronunciationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowPronunciationToolStripMenuItem.Click
        If ShowPronunciationToolStripMenuItem.Checked = False Then
            ShowPronunciationToolStripMenuItem.Checked = True
        Else

            ShowPronunciationToolStripMenuItem.Checked = False
            Spell.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' For example, proper name off, one word on and IPA off give "general", "word" and "roman". A
    ''' reply "A#|#B" puts "A" in Target and "B" in Spell; the reply must contain the separator
    ''' whenever pronunciation is shown, since parts(1) must then exist.
    ''' </summary>
    Private Sub Roman()
        If ProperNameToolStripMenuItem.Checked = False Then
            PrpN = "general"
        Else
            PrpN = "name"
        End If
        If InputAsOneWordToolStripMenuItem.Checked = True Then
            Oneword = "word"
        Else
            Oneword = "sent"
        End If
        If IPAToolStripMenuItem.Checked = True Then
            OutType = "ipa"
        Else
            OutType = "roman"
        End If
        OutText = objTTranslite.Roman(Source.Text, PrpN, Oneword, OutType)
        Dim parts() As String
        parts = Split(OutText, "#|#")
        Target.Text = parts(0)
        If ShowPronunciationToolStripMenuItem.Checked = True Then
            Spell.Text = parts(1)
        End If
    End Sub
    ''' <summary>
    ''' The object receives the file name, not the stream; the stream opened here is only closed
    ''' again in the Finally block.
    ''' </summary>
    Private Sub RomanizedFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RomanizedFileToolStripMenuItem.Click
        Dim myStream As System.IO.Stream
        Dim openFileDialog1 As New OpenFileDialog()
        Dim CB As String
        openFileDialog1.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 0
        openFileDialog1.RestoreDirectory = True
        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            myStream = openFileDialog1.OpenFile()

            If (myStream IsNot Nothing) Then
                Spell.Text = "Romanizing Text File. Please wait..."
                If ProperNameToolStripMenuItem.Checked = False Then
                    PrpN = "general"
                Else
                    PrpN = "name"
                End If
                If InputAsOneWordToolStripMenuItem.Checked = True Then
                    Oneword = "word"
                Else
                    Oneword = "sent"
                End If
                If IPAToolStripMenuItem.Checked = True Then
                    OutType = "ipa"
                Else
                    OutType = "roman"
                End If
                If CopyBothThaiAndRomanToolStripMenuItem.Checked = True Then
                    CB = "include"
                Else
                    CB = "ignore"
                End If
                ' Finally closes the stream even if the object throws; the exception then
                ' propagates, so neither the message box nor "Done" appears.
                Try
                    If Window874ToolStripMenuItem.Checked = True Then
                        OutText = objTTranslite.RomanFile(openFileDialog1.FileName, PrpN, Oneword, CB)
                    Else
                        OutText = objTTranslite.RomanFile(openFileDialog1.FileName, PrpN, Oneword, CB)
                    End If
                Finally
                    myStream.Close()
                End Try
                ' The object's return value is shown as is after the fixed prefix.
                MsgBox("Romanized file is " & OutText)
                Spell.Text = "Done"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs synchronously on every edit, including each keystroke and each programmatic change of
    ''' Source.
    ''' </summary>
    Private Sub Source_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Source.TextChanged

        Call Roman()
    End Sub

    ''' <summary>
    ''' InStr is 1-based while Substring is 0-based, so iPosS - 1 is the count of characters before
    ''' the separator. For "ab: cd" with ":", iPosS is 3, LeftT is "ab" and RightT is Mid from
    ''' position 4, " cd", trimmed to "cd". Only the right part is trimmed; without a separator the
    ''' whole string goes to LeftT and RightT is empty.
    ''' </summary>
    Public Sub DivideStr(ByVal Str1 As String, ByVal Seperator As String)
        Dim iPosS As Integer
        iPosS = InStr(Str1, Seperator)
        If iPosS > 0 Then
            LeftT = Str1.Substring(0, iPosS - 1)
            RightT = Trim(Mid(Str1, iPosS + Len(Seperator)))
        Else
            LeftT = Str1
            RightT = ""
        End If
    End Sub


    ''' <summary>
    ''' Same setup as the plain file handler, but RomanFileFL is called only when Windows-874 is
    ''' checked; with Unicode checked the plain RomanFile is used.
    ''' </summary>
    Private Sub RomanizedFileFixedlengthToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RomanizedFileFixedlengthToolStripMenuItem.Click


        Dim myStream As System.IO.Stream
        Dim openFileDialog1 As New OpenFileDialog()
        Dim CB As String
        openFileDialog1.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 0
        openFileDialog1.RestoreDirectory = True
        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            myStream = openFileDialog1.OpenFile()

            If (myStream IsNot Nothing) Then
                Spell.Text = "Romanizing Text File. Please wait..."
                If ProperNameToolStripMenuItem.Checked = False Then
                    PrpN = "general"
                Else
                    PrpN = "name"
                End If
                If InputAsOneWordToolStripMenuItem.Checked = True Then
                    Oneword = "word"
                Else
                    Oneword = "sent"
                End If
                If IPAToolStripMenuItem.Checked = True Then
                    OutType = "ipa"
                Else
                    OutType = "roman"
                End If
                If CopyBothThaiAndRomanToolStripMenuItem.Checked = True Then
                    CB = "include"
                Else
                    CB = "ignore"
                End If
                Try
                    If Window874ToolStripMenuItem.Checked = True Then
                        OutText = objTTranslite.RomanFileFL(openFileDialog1.FileName, PrpN, Oneword, CB)
                    Else
                        OutText = objTTranslite.RomanFile(openFileDialog1.FileName, PrpN, Oneword, CB)
                    End If
                Finally
                    myStream.Close()
                End Try
                MsgBox("Romanized file is " & OutText)
                Spell.Text = "Done"
            End If

        End If
    End Sub
End Class
