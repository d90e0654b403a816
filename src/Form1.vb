''' <summary>
''' Edits a table of weapon records held as WeaponData(field, element), where field 0 is the name,
''' field 1 the description and fields 2 to 112 map onto the indexed Weapons and CheckBoxs controls.
''' On load the user picks a data file, LoadFile fills the table, LoadCombos fills the lists from
''' Equals.txt and ComboBox0 lists each element. FormInit copies one element into the controls, and
''' SaveThis writes them back, using each control's Tag to convert between stored strings and
''' control state. WorkElem is the element on show, LastElem the highest element index, and Buffer
''' holds one element for copy and paste. Button1 turns green after a load or save and rosy brown
''' when a control raises FieldChanged, which FormInit detaches while it fills the controls.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Public Delegate Sub FieldChangedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Event FieldChanged As FieldChangedEventHandler

    <STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

    Private WeaponData(,) As String
    Public TekData(112, 127) As String
    Public ToolTips(112, 1) As String
    ''' <summary>
    ''' Buffer holds one element's fields for the copy and paste buttons. Buffer(0) stays Nothing
    ''' until the first copy, which the paste button checks for.
    ''' </summary>
    Public Buffer() As String, MaxElems As Integer, LastElem As Integer, WorkElem As Integer
    Dim StartProgDir As String = System.IO.Directory.GetCurrentDirectory
    Public GameDir As String, FileName As String, FileNameOnly As String
    Dim ProgName As String

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler FieldChanged, AddressOf Form1_FieldChanged
        ReloadOnSelect = True


        ' The path EnterPath returns is replaced on the next line by the stored setting, so the
        ' call matters only for its prompt and for saving the setting.
        GameDir = EnterPath
        GameDir = GetSetting("cc3edit", "editor", "GamePath")

        FDialog.Filter = "Text files(*.txt)|*.txt"
        FDialog.InitialDirectory = GameDir
        FDialog.FileName = "weapons.txt"
        FDialog.CheckFileExists = True
        FDialog.Multiselect = False
        FDialog.Title = "Open weapon data file"
        FDialog.RestoreDirectory = False
        ' A cancelled dialog leaves FileName empty, and the form then closes below before any data
        ' is loaded.
        If FDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then FDialog.FileName = ""

        Dim x As Integer, Q As String
        FileName = FDialog.FileName
        ' With RestoreDirectory False, this relies on the dialog having left the current directory
        ' at the chosen file's folder.
        GameDir = System.IO.Directory.GetCurrentDirectory
        ' Skips the folder and its separator. For a folder "C:\g" (length 4), Mid starts at
        ' character 6 and keeps only the file name.
        FileNameOnly = Mid(FileName, Len(GameDir) + 2, 1000)


        If FileName = "" Then Me.Close() : Exit Sub
        LoadFile(WeaponData, FileName, LastElem)

        ' Goes back to the program folder so that Equals.txt and the tips file are read from
        ' there, not from the data folder.
        System.IO.Directory.SetCurrentDirectory(StartProgDir)
        Call loadtips(ToolTips)

        LoadCombos()

        ' Each list entry is numbered element minus 2. "000" gives e.g. "003" for element 5, and
        ' negatives use "00", so element 0 shows as "-02".
        For x = 0 To LastElem
            If x - 2 >= 0 Then
                Q = Format(x - 2, "000")
            Else
                Q = Format(x - 2, "00")
            End If
            ComboBox0.Items.Add(Q + " = " + WeaponData(0, x))

        Next x
        WorkElem = 1
        MaxElems = 20
        ' Starts on element 1, so the list needs at least two elements.
        ComboBox0.Text = ComboBox0.Items(WorkElem)
        FormInit(WorkElem)
        Button1.BackColor = System.Drawing.Color.ForestGreen
        ProgName = Me.Text
        Me.Text = ProgName + " - " + FileName
        ' Buffer gets one slot per field, the same as the first dimension of WeaponData.
        ReDim Buffer(UBound(WeaponData, 1))
    End Sub
    Private Sub ComboBox0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox0.SelectedValueChanged
        Dim TempElem As Integer

        TempElem = CInt(ComboBox0.SelectedIndex)
        Button1.BackColor = System.Drawing.Color.ForestGreen
        ' A negative index (no selection) keeps the previous WorkElem.
        If TempElem >= 0 Then WorkElem = TempElem
        ' SaveThis clears ReloadOnSelect while it rewrites a list item. The flag is one-shot: this
        ' call resets it and skips the reload, so unsaved control values are not overwritten.
        If Not ReloadOnSelect Then
            ReloadOnSelect = True
            Exit Sub
        End If
        FormInit(WorkElem)
        TextBox1.Text = WeaponData(0, WorkElem)

    End Sub
    Private Sub FormInit(ByVal T As Integer, Optional ByVal Paste As Boolean = False)


        ' Detached so that events raised while the controls are filled do not mark the record as
        ' changed; it is attached again at the end.
        RemoveHandler FieldChanged, AddressOf Form1_FieldChanged
        Dim Temp As String
        Dim y As Integer
        ' When pasting, Buffer is copied into element T first, then shown. Field 2 is skipped
        ' below, so the element keeps its own number.
        If Paste Then
            'I will also paste the textbox1.text entry (contains detail info
            WeaponData(0, T) = Buffer(0)
            WeaponData(1, T) = Buffer(1)
        End If
        'Popup combos in loop by WeaponData(array)(index T* to all data)
        'and writing it in the right control
        'Array may be asks if here are strings, ints or bools
        For y = 2 To 112
            If Paste AndAlso y > 2 Then WeaponData(y, T) = Buffer(y)
            Temp = WeaponData(y, T)
            Dim x As Integer = CInt(Weapons(y).Tag)
            ' Tag selects the conversion. A Simple-style box takes the text unless Tag is 1, and
            ' other boxes take the stored value as a list index.
            If Weapons(y).DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple And x <> 1 Then
                Weapons(y).Text = Temp                          ' this is for all others controll inputed how text
            Else
                Weapons(y).SelectedIndex = CInt(Temp) ' this is for specials chonse division by control.tag
            End If
            ' Tag 1 stores an index one lower than the list position, so a stored "-1" selects
            ' item 0. SaveThis subtracts the 1 again.
            If x = 1 Then Weapons(y).SelectedIndex = CInt(CDbl(Temp) + 1)
            ' Tag 2 fields are booleans shown in the matching check box.
            If x = 2 Then CheckBoxs(y).Checked = CBool(Temp)
        Next y
        TextBox1.Text = WeaponData(0, T)
        Temp = WeaponData(1, T)
        'Put Desc into combobox
        ComboBox1.SelectedItem = Temp
        If Temp = "" Then ComboBox1.Text = ""

        AddHandler FieldChanged, AddressOf Form1_FieldChanged
        ' Records the text for Weapons_Leave to compare against.
        value = Weapons(1).Text

    End Sub

    ''' <summary>
    ''' Reads all controls into element This. With Copy True, the values go into Buffer and the
    ''' element is put back from tempw, so the table is left unchanged.
    ''' </summary>
    Private Sub SaveThis(ByVal This As Integer, Optional ByVal Copy As Boolean = False)
        Dim TagText As String
        Dim y As Integer, TText As String, T As Integer

        Dim tempw(UBound(WeaponData, 1)) As String
        'Save to array by WeaponData(array)(index T* to all data)
        'taking case by combocontrol.tag
        'Array make strings, ints or bools

        For y = 1 To 112
            tempw(y) = WeaponData(y, This)
            TText = CStr(Weapons(y).Text)
            T = Weapons(y).SelectedIndex
            TagText = CStr(Weapons(y).Tag)
            Select Case TagText
                Case ""
                    WeaponData(y, This) = TText
                Case "0"
                    WeaponData(y, This) = T 'Don't change
                Case "1"
                    ' Inverse of the +1 in FormInit: list position 0 is stored as "-1".
                    WeaponData(y, This) = CStr(T - 1)
                Case "2"
                    ' CInt of a Boolean gives -1 for True and 0 for False, and CBool reads either
                    ' back in FormInit.
                    WeaponData(y, This) = CStr(CInt(CheckBoxs(y).Checked))

            End Select

            If Copy Then
                Buffer(y) = WeaponData(y, This)
                WeaponData(y, This) = tempw(y)
            End If

        Next y
        If Copy Then
            Buffer(0) = TextBox1.Text
            Exit Sub
        End If

        WeaponData(0, This) = TextBox1.Text
        ' Renumbers the list entry with the same "000"/"00" scheme as Form1_Load, so a renamed
        ' element shows its new name.
        T = CInt(This - 2)
        If T >= 0 Then TText = Format(CInt(T), "000") Else TText = Format(CInt(T), "00")
        ' Replacing a list item can raise SelectedValueChanged; with ReloadOnSelect False the
        ' handler's next call returns without reloading the form. Mono raises none, so
        ' ReloadOnSelect is set back after.
        ReloadOnSelect = False
        ComboBox0.Items.Item(This) = (TText + " = " + WeaponData(0, This))
        ReloadOnSelect = True
        Button1.BackColor = System.Drawing.Color.ForestGreen
    End Sub
    ''' <summary>
    ''' Equals.txt is a series of blocks. The header line holds space-separated numbers: the first
    ''' is how many item lines follow, and the rest are indices of Weapons combos that each get
    ''' those items. For example, "3 10 12" adds the next 3 lines to Weapons(10) and Weapons(12).
    ''' </summary>
    Private Sub LoadCombos()
        Dim Cols() As String
        ReDim Cols(100)
        On Error GoTo ErrHUnd
        FileOpen(1, "Equals.txt", OpenMode.Input)
        Dim Temp As String, Temp2 As String, x As String, z As Integer, b As Integer, y As String
        Dim item As Integer
        While Not EOF(1)
            Temp2 = LineInput(1)
            Temp = ""
            z = 0
            For item = 1 To Len(Temp2)
                x = Mid(Temp2, item, 1)
                ' A space ends a number. CInt checks it is numeric; an empty token, as from two
                ' spaces, raises an error.
                If x = " " Then Temp = CStr(CInt(Temp)) : Cols(z) = Temp : z = z + 1 : Temp = "" : x = ""
                Temp = Temp + x
            Next item
            ' The last number on the line has no trailing space, so it is stored here.
            Temp = CStr(CInt(Temp))
            Cols(z) = Temp 'this is header
            For item = 1 To CInt(Cols(0))
                y = LineInput(1)
                For b = 1 To z
                    Weapons(CShort(Cols(b))).Items.Add(y)
                Next
            Next item
        End While
        FileClose(1)
        Exit Sub
' Any error while reading, including a malformed header, shows this message and ends the program.
ErrHUnd:
        MsgBox("equals.txt not found", MsgBoxStyle.Critical, "Critical Error")
        End
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim index As Integer
        Dim tempstr As String, temp As String, x As Integer, msgRes As MsgBoxResult, T As Integer

        ' Buttons are told apart by their position on the toolbar, so reordering buttons changes
        ' which action runs.
        index = ToolBar1.Buttons.IndexOf(e.Button)
        Select Case index
            Case 3
                Dim SFDialog As New System.Windows.Forms.SaveFileDialog
                SFDialog.Filter = "Text files(*.txt)|*.txt"
                SFDialog.FileName = FileName
                SFDialog.CheckFileExists = False
                SFDialog.Title = "SAVE weapon data file"
                If SFDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                FileName = SFDialog.FileName
                If FileName = "" Then Exit Sub
                SaveFile(WeaponData, FileName)
                Me.Text = ProgName + " - " + FileName
            Case 1 'save weapon
                SaveThis(WorkElem)

            Case 14 'change gamedir
                GameDir = EnterPath(True)

            Case 0 'previous
                ' Stops at element 0 and LastElem. FormInit runs before the list index is set, and
                ' the list handler then loads the same element again.
                If WorkElem > 0 Then WorkElem = WorkElem - 1
                FormInit(WorkElem)
                ComboBox0.SelectedIndex = WorkElem
            Case 2 'next
                If WorkElem < LastElem Then WorkElem = WorkElem + 1
                FormInit(WorkElem)
                ComboBox0.SelectedIndex = WorkElem
            Case 5 'add
                LastElem = LastElem + 1
                WorkElem = LastElem
                ' ReDim Preserve can only grow the last dimension, which is why elements are the
                ' second index.
                ReDim Preserve WeaponData(UBound(WeaponData, 1), LastElem)
                For x = 0 To UBound(WeaponData, 1)
                    WeaponData(x, LastElem) = "0"
                Next x
                ' A new element has every field "0", except field 2, which gets its shown number,
                ' LastElem minus 2.
                WeaponData(2, LastElem) = CStr(LastElem - 2)
                T = LastElem - 2
                If T >= 0 Then tempstr = Format(T, "000") Else tempstr = Format(T, "00")
                ComboBox0.Items.Add(tempstr + " = " + WeaponData(0, LastElem))
                FormInit(WorkElem)
                ComboBox0.SelectedIndex = WorkElem
            Case 6 'minus
                msgRes = MsgBox("Remove " + WeaponData(0, LastElem) + " from table?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Weapon remove")
                ' Only the last entry is removed, and elements 0 to 2 are always kept.
                If msgRes = MsgBoxResult.Yes And LastElem > 2 Then
                    ' The selection is moved off the last element before its list item is removed.
                    If WorkElem = LastElem Then WorkElem = WorkElem - 1 : ComboBox0.SelectedIndex = WorkElem
                    ComboBox0.Items.RemoveAt(LastElem)
                    LastElem = LastElem - 1
                    ReDim Preserve WeaponData(UBound(WeaponData, 1), LastElem)
                End If
            Case 7
                temp = ToolBar1.Buttons(8).Text
                ' Copies the current controls into Buffer without changing the table, then shows
                ' the buffered values as tooltips over each field.
                SaveThis(WorkElem, True) 'True = save to buffer
                ToolBar1.Buttons(8).ToolTipText = temp + ": " + ComboBox0.Text
                TextBox2.Text = ComboBox0.Text
                TextBox2.Visible = True
                For x = 1 To UBound(WeaponData, 1)
                    ToolTip1.SetToolTip(Weapons(x), Buffer(0) + ":  " + Buffer(x))
                Next x
                ToolTip1.SetToolTip(TextBox1, Buffer(0))
            Case 8
                If Buffer(0) Is Nothing Then Exit Select
                ' Writes Buffer into WorkElem and shows it, then renumbers its list entry to show
                ' the pasted name.
                FormInit(WorkElem, True)

                T = WorkElem - 2
                If T >= 0 Then tempstr = Format(T, "000") Else tempstr = Format(T, "00")
                ComboBox0.Items.Item(WorkElem) = (tempstr + " = " + WeaponData(0, WorkElem))

            Case 13
                NewEditor = New Form1
                NewEditor.Show()

        End Select
    End Sub
    Dim NewEditor As Form1
    ''' <summary>
    ''' Returns the game path with a trailing backslash and stores it under the "cc3edit" setting.
    ''' The user is prompted when nothing is stored yet or when ChangeDef is True.
    ''' </summary>
    Private Function EnterPath(Optional ByVal ChangeDef As Boolean = False) As String
        Dim Answer As String, Temp As String
        Temp = GetSetting("cc3edit", "editor", "GamePath")
        Dim StoredPath As String = Temp
        If Temp = "" Then Temp = "c:\games\close combat 3\data\base\" : Answer = InputBox("Enter your CC3\data\base directory or press cancel.", "Set Directory", Temp)
        If ChangeDef Then Answer = InputBox("Enter your CC3\data\base directory or press cancel.", "Set Directory", Temp)
        EnterPath = Temp
        ' With no stored path and an empty answer, the default shown in the prompt is returned but
        ' not saved.
        If Answer = "" And StoredPath = "" Then MsgBox("No path specified or user pressed cancel, no changes made", MsgBoxStyle.Information, "Game Path possible error") : Exit Function
        ' A cancelled prompt, or no prompt at all, keeps the stored or default path. An unset
        ' Answer compares equal to "".
        If Answer = "" Then Answer = Temp

        If Microsoft.VisualBasic.Right(Answer, 1) <> "\" Then Answer = Answer + "\"
        EnterPath = Answer
        SaveSetting("cc3edit", "editor", "GamePath", Answer)
    End Function

    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        Dim x As Integer, key As Int16 = Asc(e.KeyChar)
        On Error GoTo ErrHUnd
        ' The typed number is the shown number, so 2 is added to get the element index. Text that
        ' is not a number jumps to the empty handler and is ignored.
        x = CInt(sender.text)
        x = x + 2
        If key = 13 Then
            If x >= 0 And x <= LastElem Then
                WorkElem = x
                ComboBox0.SelectedIndex = WorkElem

            End If
            ' After Enter, the whole text is selected and the key is marked handled so the box
            ' takes no further action on it.
            sender.select(0, Len(sender.text))
            e.Handled = True
        End If

        Exit Sub
ErrHUnd:
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveThis(WorkElem)
    End Sub
    Dim ReloadOnSelect As Boolean
    ''' <summary>
    ''' Rosy brown marks unsaved edits; SaveThis and selecting an element set the button back to
    ''' green.
    ''' </summary>
    Private Sub Form1_FieldChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Button1.BackColor = System.Drawing.Color.RosyBrown

    End Sub

    Private Sub CheckBoxs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxs.CheckedChanged
        RaiseEvent FieldChanged(sender, e)

    End Sub
    Private Sub Weapons_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Weapons.Leave
        ' Only counts as a change if the text differs from what it was on Weapons_Enter.
        If value = CStr(sender.text) Then Exit Sub
        RaiseEvent FieldChanged(sender, e)

    End Sub
    Private Sub Weapons_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Weapons.SelectedIndexChanged
        RaiseEvent FieldChanged(sender, e)

    End Sub
    Dim value As String
    Private Sub Weapons_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Weapons.Enter
        value = CStr(sender.text)
    End Sub

End Class
