Imports System.Windows.Forms

''' <summary>
''' Keeps the total text length of one to three text boxes within maxLength_. It runs on KeyUp, so
''' the typed text is already in the box, and the limit is kept by cutting that text back rather
''' than by blocking the key.
''' </summary>
Public Class TextExtentController

    'initial extent count is 0
    Dim currentExtent_ As Integer = 0

    'max extent in "points"
    'this is nothing more than the maxlength * average char length
    Dim maxExtent_ As Integer = 255

    'default max length of each textbox
    Dim maxLength_ As Integer = 255

    'VK_RIGHT = RIGHT ARROW character string
    Private Const VK_RIGHT As String = "39"

    'max length of keystrokes for multi-char keys
    'ex: the backspace key in VB is 1 char, but also \b
    Private Const MAX_CAP_LEN As Integer = 10
    Private Const MAX_SML_LEN As Integer = 10

    'UnlimitedCharacters boolean
    Dim UnlimitedCharacters_ As Boolean = False

    'collection of textboxes
    Private objTextBoxes As New Collection()

    'This constructor takes 1 text box.
    Public Sub New(ByVal box1 As TextBox)

        'add this textbox to the collection
        objTextBoxes.Add(box1)

        'hook the textbox onto the keyup event
        HookKeyPress()

    End Sub

    'This constructor takes 2 text boxes.
    Public Sub New(ByVal box1 As TextBox, ByVal box2 As TextBox)

        'add this textbox to the collection
        objTextBoxes.Add(box1)
        objTextBoxes.Add(box2)

        'hook the textbox onto the keyup event
        HookKeyPress()

    End Sub

    'This constructor take 3 text boxes.
    Public Sub New(ByVal box1 As TextBox, ByVal box2 As TextBox, ByVal box3 As TextBox)

        'add this textbox to the collection
        objTextBoxes.Add(box1)
        objTextBoxes.Add(box2)
        objTextBoxes.Add(box3)

        'hook the textbox onto the keyup event
        HookKeyPress()

    End Sub

    ''' <summary>
    ''' When True, OnKeyUp returns at once and no box is ever trimmed.
    ''' </summary>
    Public Property UnlimitedCharacters() As Boolean
        Get
            Return UnlimitedCharacters_
        End Get
        Set(ByVal Value As Boolean)
            UnlimitedCharacters_ = Value
        End Set
    End Property

    'This method sets the maximum total length of the text boxes
    Public Sub SetMaxLength(ByVal MaxLength As Integer)
        ' Takes effect on the next key release, not at once. A value of 0 or less empties
        ' whichever box is being typed in on its next key release.
        maxLength_ = MaxLength
    End Sub


    'This function hooks the textbox to the KeyUp event
    Private Sub HookKeyPress()
        Dim objTextBox As TextBox 
        For Each objTextBox In objTextBoxes
            If Not (objTextBox Is Nothing) Then
                ' Nothing entries are skipped here and in every other loop over objTextBoxes.
                AddHandler objTextBox.KeyUp, AddressOf OnKeyUp
            End If
        Next objTextBox
    End Sub

    'This function unhooks the textbox from the KeyUp event
    Private Sub UnHookKeyPress()
        Dim objTextBox As TextBox 
        For Each objTextBox In objTextBoxes
            If Not (objTextBox Is Nothing) Then
                RemoveHandler objTextBox.KeyUp, AddressOf OnKeyUp
            End If
        Next objTextBox
    End Sub

    'This function is hooked to the keyup event.  When the
    'length of the textbox exceeds the max length of the textbox, then discard any keystrokes
    Private Sub OnKeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)

        'get the current keycode
        Dim currKeyCode As Integer = e.KeyValue

        'if unlimited characters are allowed, then allow it
        If (UnlimitedCharacters) Then
            Exit Sub
        End If

        'otherwise, check to see if the keycode is a backspace;
        'if so then allow it
        If (currKeyCode = Keys.Back) Then
            ' Backspace can only shorten the text, so it needs no check.
            Exit Sub
        End If

        'if we fall thru, then this is not an exempt key,
        'then calculate the total length of the textboxes,
        'and discard the keystroke if we are over the max length

        'declare our objects
        Dim myTotalCharLength As Integer = 0
        Dim otherTextLength As Integer
        Dim maxLength As Integer

        'get the length of all textboxes
        Dim objTextBox As TextBox 
        ' The limit is broken only when the total is strictly greater than maxLength_; a total
        ' equal to it is allowed.
        For Each objTextBox In objTextBoxes
            If Not (objTextBox Is Nothing) Then

                'get the current length of this
                myTotalCharLength += objTextBox.Text.Length

            End If
        Next objTextBox

        'get the max length of this textbox
        maxLength = maxLength_

        'if the total length exceeds the maxlength, then
        If myTotalCharLength > maxLength Then

            'if this is a textbox, then
            If TypeOf sender Is TextBox Then

                'get the otherText length
                otherTextLength = GetOtherControlTextLength(CType(sender, TextBox).Name)
                Dim currTextBox As TextBox = CType(sender, TextBox)

                'truncate text to the max length - otherTextLength
                Dim allowedCharLen As Integer = maxLength - otherTextLength

                ' If the other boxes alone reach the limit, this box is emptied. Only the box that
                ' raised the event is ever trimmed.
                If (allowedCharLen <= 0) Then
                    'other controls already have over max chars
                    currTextBox.Text = ""
                Else
                    If (currTextBox.Text.Length > allowedCharLen) Then
                        ' Example: with a limit of 255 and boxes holding 100, 100 and 60 chars,
                        ' typing in the third gives other = 200, allowed = 55, so it is cut from
                        ' 60 to 55.
                        currTextBox.Text = currTextBox.Text.Substring(0, maxLength - otherTextLength)
                    End If
                End If

                ' After the Text is reassigned, this puts the caret back at the end so typing
                ' carries on there.
                currTextBox.SelectionStart = currTextBox.Text.Length
                currTextBox.SelectionLength = 0

            End If

            'Terminate the keystroke anyway  so the
            'text box length does not go over the textbox length
            e.Handled = True

        End If

    End Sub

    'This function gets the other control length
    Private Function GetOtherControlTextLength(ByVal MyName As String) As Integer

        'declare our objects
        Dim myTotalCharLength As Integer = 0

        'get the length of the other textboxes
        Dim objTextBox As TextBox
        For Each objTextBox In objTextBoxes
            ' Boxes are told apart by Name, so any other box with the sender's Name is also left
            ' out of the sum.
            If Not (objTextBox Is Nothing) AndAlso objTextBox.Name <> MyName Then

                'get the current length of this
                myTotalCharLength += objTextBox.Text.Length
            End If
        Next

        'return the total charlength
        Return myTotalCharLength
    End Function

    'This function unhooks the textboxes
    Public Sub Dispose()
        ' Only removes the KeyUp handlers. Until this is called, the hooked boxes keep calling
        ' OnKeyUp and keep this object reachable.
        UnHookKeyPress()
    End Sub

End Class
