' Stand-in for ScintillaNET, the code editor control that rests on a Windows DLL: a RichTextBox with the members
' the editor calls. The clipboard and selection are the text box's own; undo and redo keep their own history of the
' text; margins and the pop-up setting are kept, not drawn; there is no syntax colouring.
Namespace ScintillaNET

    Public Enum BindableCommand
        Cut
        LineComment
        LineUncomment
        ShowReplace
    End Enum

    Public Class Scintilla
        Inherits RichTextBox

        Public ReadOnly Property Margins As Margin() = {New Margin, New Margin, New Margin}
        Public ReadOnly Property ConfigurationManager As New ConfigurationManager
        Public ReadOnly Property NativeInterface As New NativeInterface
        Public ReadOnly Property Commands As Commands
        Public ReadOnly Property Clipboard As Clipboard
        Public ReadOnly Property UndoRedo As UndoRedo

        Public Sub New()
            Commands = New Commands(Me)
            Clipboard = New Clipboard(Me)
            UndoRedo = New UndoRedo(Me)
        End Sub

        Public ReadOnly Property Selection As RichTextBox
            Get
                Return Me
            End Get
        End Property

        ''' <summary>The text with Windows line ends, as Scintilla keeps it.</summary>
        Public Overrides Property Text As String
            Get
                ' Gives every line end as CR LF, whatever was set; ScintillaNET returns the text
                ' with the line ends it actually holds.
                Return MyBase.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
            End Get
            Set(ByVal value As String)
                MyBase.Text = value.Replace(vbCrLf, vbLf)
            End Set
        End Property

        ''' <summary>Replaces each line that the selection touches by what change makes of it.</summary>
        Friend Sub ChangeLines(ByVal change As Func(Of String, String))
            Dim content As String = MyBase.Text.Replace(vbCrLf, vbLf)
            Dim selectionEnd As Integer = SelectionStart + SelectedText.Length
            If SelectedText.EndsWith(vbLf) Then selectionEnd -= 1
            Dim first As Integer = If(SelectionStart = 0, 0, content.LastIndexOf(vbLf, SelectionStart - 1) + 1)
            Dim last As Integer = content.IndexOf(vbLf, selectionEnd)
            If last < 0 Then last = content.Length
            Dim lines() As String = content.Substring(first, last - first).Split(CChar(vbLf))
            [Select](first, last - first)
            SelectedText = String.Join(vbLf, Array.ConvertAll(lines, Function(line) change(line)))
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If keyData = (Keys.Control Or Keys.Z) Then
                UndoRedo.Undo()
            ElseIf keyData = (Keys.Control Or Keys.Y) Then
                UndoRedo.Redo()
            Else
                Return Commands.ExecuteBinding(keyData) OrElse MyBase.ProcessCmdKey(msg, keyData)
            End If
            Return True
        End Function
    End Class

    ''' <summary>The text's history: each change of the text is one step.</summary>
    Public Class UndoRedo
        Private ReadOnly editor As Scintilla
        Private ReadOnly steps As New List(Of String) From {""}
        Private current As Integer
        Private restoring As Boolean

        Friend Sub New(ByVal editor As Scintilla)
            Me.editor = editor
            AddHandler editor.TextChanged, AddressOf Record
        End Sub

        Private Sub Record(ByVal sender As Object, ByVal e As EventArgs)
            Dim text As String = editor.Text
            If restoring OrElse text = steps(current) Then Return
            steps.RemoveRange(current + 1, steps.Count - current - 1)
            steps.Add(text)
            current += 1
        End Sub

        Public ReadOnly Property CanUndo As Boolean
            Get
                Return current > 0
            End Get
        End Property

        Public ReadOnly Property CanRedo As Boolean
            Get
                Return current < steps.Count - 1
            End Get
        End Property

        Public Sub Undo()
            If CanUndo Then Restore(current - 1)
        End Sub

        Public Sub Redo()
            If CanRedo Then Restore(current + 1)
        End Sub

        Private Sub Restore(ByVal index As Integer)
            current = index
            restoring = True
            editor.Text = steps(index)
            restoring = False
        End Sub
    End Class

    Public Class Margin
        Public Property Width As Integer
    End Class

    Public Class NativeInterface
        Private popUp As Boolean = True

        ''' <summary>
        ''' Only keeps the flag; in ScintillaNET this turns the editor's built-in right-click menu
        ''' on or off.
        ''' </summary>
        Public Sub UsePopUp(ByVal value As Boolean)
            popUp = value
        End Sub
    End Class

    Public Class ConfigurationManager
        Public Property CustomLocation As String
        Public Property Language As String
        Friend Property LineCommentPrefix As String = ""

        ''' <summary>Reads the language's line-comment prefix from the file at CustomLocation.</summary>
        Public Sub Configure()
            ' Reads only the line-comment prefix from this file, whereas ScintillaNET's Configure
            ' also loads the lexer, styles and keywords it names.
            Dim document As New Xml.XmlDocument
            document.Load(CustomLocation)
            Dim prefix As Xml.XmlNode = document.SelectSingleNode("/ScintillaNET/Language[@Name='" & Language & "']/Lexer/@LineCommentPrefix")
            If prefix IsNot Nothing Then LineCommentPrefix = prefix.Value
        End Sub
    End Class

    Public Class Clipboard
        Private ReadOnly editor As Scintilla

        Friend Sub New(ByVal editor As Scintilla)
            Me.editor = editor
        End Sub

        Public ReadOnly Property CanCut As Boolean
            Get
                Return editor.SelectionLength > 0
            End Get
        End Property

        Public ReadOnly Property CanCopy As Boolean
            Get
                Return editor.SelectionLength > 0
            End Get
        End Property

        Public ReadOnly Property CanPaste As Boolean
            Get
                Return Windows.Forms.Clipboard.ContainsText()
            End Get
        End Property

        Public Sub Cut()
            editor.Cut()
        End Sub

        Public Sub Copy()
            editor.Copy()
        End Sub

        ''' <summary>Pastes plain text, as Scintilla does.</summary>
        Public Sub Paste()
            editor.Paste(DataFormats.GetFormat(DataFormats.UnicodeText))
        End Sub
    End Class

    Public Class Commands
        Private ReadOnly editor As Scintilla
        Private ReadOnly bindings As New Dictionary(Of Keys, BindableCommand)

        Friend Sub New(ByVal editor As Scintilla)
            Me.editor = editor
        End Sub

        Public Sub AddBinding(ByVal key As Keys, ByVal modifiers As Keys, ByVal command As BindableCommand)
            bindings(key Or modifiers) = command
        End Sub

        Friend Function ExecuteBinding(ByVal keyData As Keys) As Boolean
            If Not bindings.ContainsKey(keyData) Then Return False
            Execute(bindings(keyData))
            Return True
        End Function

        Public Sub Execute(ByVal command As BindableCommand)
            Dim prefix As String = editor.ConfigurationManager.LineCommentPrefix
            Select Case command
                Case BindableCommand.Cut
                    editor.Cut()
                Case BindableCommand.LineComment
                    editor.ChangeLines(Function(line) prefix & line)
                Case BindableCommand.LineUncomment
                    editor.ChangeLines(Function(line) If(prefix <> "" AndAlso line.StartsWith(prefix), line.Substring(prefix.Length), line))
                Case BindableCommand.ShowReplace
                    ' Two input boxes and one replace-all of exact, case-sensitive matches take
                    ' the place of ScintillaNET's own find-and-replace dialog.
                    Dim find As String = InputBox("Suchen nach:", "Ersetzen")
                    If find = "" Then Return
                    Dim replacement As String = InputBox("Ersetzen durch:", "Ersetzen")
                    editor.SelectAll()
                    editor.SelectedText = editor.Text.Replace(find, replacement).Replace(vbCrLf, vbLf)
            End Select
        End Sub
    End Class

End Namespace
