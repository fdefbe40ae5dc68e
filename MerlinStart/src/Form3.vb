Option Explicit On
''' <summary>
''' Keeps three note text boxes that can be saved to and loaded from files in Form1.DocumentsPath,
''' scrambled with a position-dependent character shift. Saving runs encryptAll, writes MyNotes1 to
''' MyNotes3, then runs decipherAll so the boxes show plain text again. Loading reads the three
''' files and runs decipherAll. Both directions go through crypt. Results are announced through
''' Form1.speak. Each box can also be dragged out as copied text.
''' </summary>
Public Class Form3
    Private Sub SpeechRecognitionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.endProgram()
    End Sub

    Private Sub TextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        ' Pressing the mouse on a box starts a copy drag carrying that box's whole text, so it can
        ' be dropped into another control or application.
        TextBox1.DoDragDrop(Me.TextBox1.Text, DragDropEffects.Copy)
    End Sub

    Private Sub TextBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseDown
        TextBox2.DoDragDrop(Me.TextBox2.Text, DragDropEffects.Copy)
    End Sub

    Private Sub TextBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseDown
        TextBox3.DoDragDrop(TextBox3.Text, DragDropEffects.Copy)
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
    End Sub

    Private Sub Label4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseMove
        ' Simply moving the pointer over Label4 hides the form; no click is needed.
        Me.Hide()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' WriteFile reports failure through its return value instead of throwing, so both spoken
        ' outcomes are reached here.
        If WriteFile() Then
            Form1.speak("Text data is being encrypted and written to your, my documents folder, complete.")
        Else
            Form1.speak("Text data could not be written to your, my documents folder.")
        End If
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        ReadFile()
        Form1.speak("Complete")
    End Sub

    Public Sub ReadFile()
        On Error Resume Next
        ' Only MyNotes1.txt is checked. Under On Error Resume Next, a missing second or third file
        ' skips that read and leaves the box's current text in place.
        If My.Computer.FileSystem.FileExists(Form1.DocumentsPath & "\" & "MyNotes1.txt") Then
            TextBox1.Text = My.Computer.FileSystem.ReadAllText(Form1.DocumentsPath & "\" & "MyNotes1.txt")
            TextBox2.Text = My.Computer.FileSystem.ReadAllText(Form1.DocumentsPath & "\" & "MyNotes2.txt")
            TextBox3.Text = My.Computer.FileSystem.ReadAllText(Form1.DocumentsPath & "\" & "MyNotes3.txt")
            ' The files hold scrambled text, so the boxes must be deciphered after loading to show
            ' readable notes.
            decipherAll()
        End If
    End Sub

    Public Sub decipherAll()
        TextBox1.Text = crypt(TextBox1.Text, False)
        TextBox2.Text = crypt(TextBox2.Text, False)
        TextBox3.Text = crypt(TextBox3.Text, False)
    End Sub

    Public Sub encryptAll()
        TextBox1.Text = crypt(TextBox1.Text, True)
        TextBox2.Text = crypt(TextBox2.Text, True)
        TextBox3.Text = crypt(TextBox3.Text, True)
    End Sub

    Public Function WriteFile() As Boolean
        On Error Resume Next
        ' Encrypting happens in place in the text boxes, so the writes below save the scrambled
        ' form.
        encryptAll()

        My.Computer.FileSystem.WriteAllText(Form1.DocumentsPath & "\" & "MyNotes1.txt", TextBox1.Text, False)
        My.Computer.FileSystem.WriteAllText(Form1.DocumentsPath & "\" & "MyNotes2.txt", TextBox2.Text, False)
        My.Computer.FileSystem.WriteAllText(Form1.DocumentsPath & "\" & "MyNotes3.txt", TextBox3.Text, False)
        ' Restores the boxes to plain text after writing. Without this step the user would be left
        ' looking at the scrambled text.
        decipherAll()
        ' On Error Resume Next swallows write errors, but Err.Number stays nonzero after one, so
        ' this returns True only when no error was recorded.
        Return Err.Number = 0
    End Function

    ''' <summary>
    ''' Shifts each character code by the square of its 1-based position. encrypting selects the
    ''' direction: add when True, subtract when False.
    ''' </summary>
    Public Function crypt(ByVal strOriginal, ByVal encrypting) As String
        Dim strModified As String = "", X As Integer, intChar As String
        Dim intLen As Integer
        'First, set the length value.
        intLen = Len(strOriginal)
        'Now step through each character in strOriginal
        For X = 1 To intLen
            'Convert the text to its ASC equivalent, add something to the value and convert it back.
            If encrypting = True Then
                ' Example: "A" (65) at position 3 becomes 65 + 9 = 74. At position 16 it becomes
                ' 65 + 256 = 321, which wraps to 66.
                intChar = (Asc(Mid(strOriginal, X, 1)) + (X ^ 2))
                'we don't want the encoded value to be higher than 255.
                Do While intChar > 255
                    ' Wrapping subtracts 255, not 256. Decoding must add back the same 255 for the
                    ' round trip to match.
                    intChar = intChar - 255
                Loop
            Else : intChar = (Asc(Mid(strOriginal, X, 1)) - (X ^ 2))
                'we don't want the encoded value to be lower than 0.
                Do While intChar <= 0
                    ' Example: decoding 66 at position 16 gives 66 - 256 = -190, and adding 255
                    ' returns it to 65.
                    intChar = intChar + 255
                Loop
            End If
            'Put the new values together to make the new string
            strModified = strModified & Chr(intChar)
        Next
        'return the value.
        Return strModified
    End Function

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
