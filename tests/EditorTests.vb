' Drives Form1 as a person does, on a small weapons.txt that each test writes. Boxes that the
' editor opens (InputBox, the file dialogs, MsgBox) are answered by clicking their buttons.
Public Class EditorTests
    Implements IDisposable

    ''' <summary>
    ''' Each test's constructor deletes and recreates this folder, so a test sees only the files it
    ''' writes there itself.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "cc3tests")
    Private ReadOnly TableFile As String = Path.Combine(Dir, "weapons.txt")
    ''' <summary>
    ''' Every timer that Answer starts is kept here so Dispose can end it, including one whose box
    ''' never opened and which so never stopped itself.
    ''' </summary>
    Private ReadOnly Clocks As New List(Of Timer)
    Private Editor As Form1

    Public Sub New()
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
        Directory.CreateDirectory(Dir)
        ' Equals.txt and tips.txt lie beside the test assembly; the editor reads them from the
        ' folder it starts in.
        Directory.SetCurrentDirectory(Path.GetDirectoryName(GetType(Form1).Assembly.Location))
        ' The table is rewritten before every test, so the edits and saves of one test never reach
        ' another.
        MakeTable()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clocks.ForEach(Sub(Clock) Clock.Dispose())
        ' ToArray takes a snapshot first, because disposing a form removes it from
        ' Application.OpenForms while the loop runs.
        For Each Window As Form In Application.OpenForms.Cast(Of Form).ToArray()
            Window.Dispose()
        Next
    End Sub

    ' Element k: name, description, number k - 2, a list index, a shifted list index, numbers
    ' 10k + field, and check boxes that are ticked where field plus element is odd.
    Private Sub MakeTable()
        ' The array index is the element k, and element k's number field is k - 2, so Header is -2
        ' and Carbine is 3.
        Dim Names() As String = {"Header", "Blank", "Rifle M1", "Pistol P38", "MG42", "Carbine"}
        Dim Descriptions() As String = {"Rifle", "Pistol", "Machine gun"}
        Dim Lines As New List(Of String)
        For k = 0 To Names.Length - 1
            ' Fields 0 to 4; for element 4, MG42: description Pistol (4 Mod 3 = 1), number 2, list
            ' index 1, shifted list index 4 Mod 2 - 1 = -1.
            Dim Fields As New List(Of String) From {Names(k), Descriptions(k Mod 3), CStr(k - 2), CStr(k Mod 3), CStr(k Mod 2 - 1)}
            For y = 5 To 112
                ' Fields 5 to 105 are 10k + y, so element 1 field 5 is 15; fields 106 to 112 are
                ' check boxes, so for element 4 field 107 gives 111, odd, hence "-1". Each line
                ' ends with 113 fields.
                Fields.Add(If(y < 106, CStr(10 * k + y), If((y + k) Mod 2 = 1, "-1", "0")))
            Next
            Lines.Add(String.Join(vbTab, Fields))
        Next
        File.WriteAllLines(TableFile, Lines)
    End Sub

    ' Clicks the button with this caption in the next box that opens, after typing Text into its
    ' text box.
    Private Sub Answer(ByVal Caption As String, Optional ByVal Text As String = Nothing)
        ' InputBox, MsgBox and the file dialogs are modal, and the call that opens one does not
        ' return until it closes. So the answer is set up beforehand and acted on from ticks every
        ' 50 ms until a matching box appears.
        Dim Clock As New Timer With {.Interval = 50}
        AddHandler Clock.Tick,
            Sub()
                For Each Box As Form In Application.OpenForms
                    ' Ampersands are dropped so that a mnemonic caption such as "&Open" matches
                    ' "Open".
                    Dim Button = AllControls(Box).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = Caption)
                    ' The editor's own window is skipped, so only a box it opened is answered; a
                    ' box without this caption is left for another pending Answer.
                    If TypeOf Box Is Form1 OrElse Button Is Nothing Then Continue For
                    ' The text goes into the first text box in AllControls order.
                    If Text IsNot Nothing Then AllControls(Box).OfType(Of TextBox).First().Text = Text
                    ' The timer stops before the click, so each Answer handles one box; Exit Sub
                    ' leaves the loop because the click can close the box and change OpenForms
                    ' under it.
                    Clock.Stop()
                    Button.PerformClick()
                    Exit Sub
                Next
            End Sub
        Clocks.Add(Clock)
        Clock.Start()
    End Sub

    Private Shared Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        ' Depth-first: each child is followed by all its descendants, so buttons and text boxes
        ' nested in panels are found too.
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ' Starts the editor with the game folder already set, or unset on a first run, opening
    ' weapons.txt in it.
    Private Sub Start(Optional ByVal FirstRun As Boolean = False)
        ' On a first run the stored folder is empty, which makes the editor ask for it, as the
        ' first test shows; otherwise it is Dir with a slash.
        SaveSetting("cc3edit", "editor", "GamePath", If(FirstRun, "", Dir & "/"))
        Editor = New Form1
        ' Queued before Show, so it is already waiting when the editor's open dialog appears
        ' during start-up.
        Answer("Open")
        Editor.Show()
    End Sub

    Private Sub Click(ByVal Index As Integer)
        ' OnButtonClick is protected, so it is reached by reflection to raise the toolbar's click
        ' as a real press would; Index is the button's position in ToolBar1.Buttons.
        Dim Press = GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Press.Invoke(Editor.ToolBar1, {New ToolBarButtonClickEventArgs(Editor.ToolBar1.Buttons(Index))})
    End Sub

    Private Function Table() As String(,)
        ' WeaponData is private; it is indexed (field, element), so Table()(5, 1) is field 5 of
        ' element 1.
        Return GetType(Form1).GetField("WeaponData", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Editor)
    End Function

    ''' <summary>
    ''' The number typed is the element minus 2, so "3" selects element 5.
    ''' </summary>
    Private Sub GoToNumber(ByVal Number As String)
        Editor.ComboBox2.Text = Number
        Dim Press = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' ChrW(13) is the Enter key, as if the user typed the number and pressed Enter.
        Press.Invoke(Editor.ComboBox2, {New KeyPressEventArgs(ChrW(13))})
    End Sub

    <Fact> Public Sub FirstStartAsksTheFolderAndListsEveryElement()
        ' Dir is typed into the folder prompt; the stored path gains a backslash although Dir has
        ' none.
        Answer("OK", Dir)
        Start(FirstRun:=True)
        Assert.Equal(Dir & "\", GetSetting("cc3edit", "editor", "GamePath"))
        ' Each item is the number k - 2, padded with its sign to three characters, then the name.
        Assert.Equal({"-02 = Header", "-01 = Blank", "000 = Rifle M1", "001 = Pistol P38", "002 = MG42", "003 = Carbine"},
                     Editor.ComboBox0.Items.Cast(Of String))
        Assert.Equal(5, Editor.LastElem)
        ' After loading, element 1 is shown.
        Assert.Equal("Blank", Editor.TextBox1.Text)
        Assert.EndsWith("weapons.txt", Editor.FileName)
        Assert.Equal("Weapon editor - " & Editor.FileName, Editor.Text)
        ' Equals.txt fills field 1 and both list fields; tips.txt is read without a message, a tip a row.
        Dim Tips = File.ReadAllLines("tips.txt")
        Assert.Equal(Tips, Tips.Select(Function(Tip, Row) Editor.ToolTips(Row, 1)))
        Assert.Equal(3, Editor.Weapons(1).Items.Count)
        Assert.Equal(3, Editor.Weapons(4).Items.Count)
        ' Only the editor is left: every box it opened was answered and closed.
        Assert.Equal(1, Application.OpenForms.Count)
    End Sub

    <Fact> Public Sub BrowsingShowsEachKindOfField()
        Start()
        ' Element 4 shows the values traced in MakeTable; field 4 stores -1 and is shown as list
        ' index 0, one higher; box 107 is ticked and box 108 is not.
        Editor.ComboBox0.SelectedIndex = 4
        Assert.Equal("MG42", Editor.TextBox1.Text)
        Assert.Equal("Pistol", Editor.ComboBox1.Text)
        Assert.Equal("2", Editor.Weapons(2).Text)
        Assert.Equal(1, Editor.Weapons(3).SelectedIndex)
        Assert.Equal(0, Editor.Weapons(4).SelectedIndex)
        Assert.Equal("45", Editor.Weapons(5).Text)
        Assert.True(Editor.CheckBoxs(107).Checked)
        Assert.False(Editor.CheckBoxs(108).Checked)
        ' After a save the next pick in the list still loads its element.
        Editor.Button1.PerformClick()
        Editor.ComboBox0.SelectedIndex = 5
        Assert.Equal("Carbine", Editor.TextBox1.Text)
    End Sub

    <Fact> Public Sub PreviousAndNextStepOneElementWithinTheTable()
        Start()
        ' Toolbar button 2 steps forward and button 0 back; from element 1 three steps back stop
        ' at 0, and at element 5 a step forward stays put.
        Click(2)
        Assert.Equal("Rifle M1", Editor.TextBox1.Text)
        Assert.Equal(2, Editor.ComboBox0.SelectedIndex)
        Click(0) : Click(0) : Click(0)
        Assert.Equal(0, Editor.WorkElem)
        Assert.Equal("Header", Editor.TextBox1.Text)
        Editor.ComboBox0.SelectedIndex = 5
        Click(2)
        Assert.Equal(5, Editor.ComboBox0.SelectedIndex)
    End Sub

    <Fact> Public Sub GoToShowsTheNumberedElementAndIgnoresOthers()
        Start()
        GoToNumber("3")
        Assert.Equal("Carbine", Editor.TextBox1.Text)
        Assert.Equal(5, Editor.ComboBox0.SelectedIndex)
        ' "x" is no number, "4" would be element 6, past the last, and "-3" would be element -1,
        ' so the shown element stays 5.
        For Each Wrong In {"x", "4", "-3"}
            GoToNumber(Wrong)
            Assert.Equal(5, Editor.WorkElem)
        Next
    End Sub

    <Fact> Public Sub EditsMarkTheWeaponUnsavedAndLoadingDoesNot()
        Start()
        ' ForestGreen marks the shown element as saved, RosyBrown as changed.
        Assert.Equal(Drawing.Color.ForestGreen, Editor.Button1.BackColor)
        ' Entering and leaving a field without a change marks nothing.
        Editor.Weapons(5).Focus()
        Editor.Weapons(6).Focus()
        Assert.Equal(Drawing.Color.ForestGreen, Editor.Button1.BackColor)
        Dim Edits() As Action = {
            Sub()
                Editor.Weapons(5).Focus()
                Editor.Weapons(5).Text = "99"
                Editor.Weapons(6).Focus()
            End Sub,
            Sub() Editor.CheckBoxs(107).Checked = Not Editor.CheckBoxs(107).Checked,
            Sub() Editor.Weapons(3).SelectedIndex = (Editor.Weapons(3).SelectedIndex + 1) Mod 3}
        For Each Edit In Edits
            Edit()
            Assert.Equal(Drawing.Color.RosyBrown, Editor.Button1.BackColor)
            ' 3 - WorkElem alternates between elements 1 and 2, so each edit is followed by
            ' loading a different element.
            Editor.ComboBox0.SelectedIndex = 3 - Editor.WorkElem
            Assert.Equal(Drawing.Color.ForestGreen, Editor.Button1.BackColor)
        Next
    End Sub

    <Fact> Public Sub SaveWeaponStoresEachKindOfFieldByTag()
        Start()
        Editor.TextBox1.Text = "Sten"
        Editor.ComboBox1.Text = "Machine gun"
        ' Save reverses the shift seen while browsing: list index 2 is stored as "2", shifted
        ' index 0 as "-1", an unticked box as "0" and a ticked one as "-1"; the number field keeps
        ' "-1" for element 1.
        Editor.Weapons(3).SelectedIndex = 2
        Editor.Weapons(4).SelectedIndex = 0
        Editor.Weapons(5).Text = "99"
        Editor.CheckBoxs(106).Checked = False
        Editor.CheckBoxs(107).Checked = True
        Editor.Button1.PerformClick()
        Dim Saved = Table()
        Assert.Equal({"Sten", "Machine gun", "-1", "2", "-1", "99"}, Enumerable.Range(0, 6).Select(Function(y) Saved(y, 1)))
        Assert.Equal({"0", "-1"}, {Saved(106, 1), Saved(107, 1)})
        Assert.Equal("-01 = Sten", Editor.ComboBox0.Items(1))
        Assert.Equal(Drawing.Color.ForestGreen, Editor.Button1.BackColor)
        ' The toolbar's save button does the same.
        Editor.Weapons(5).Text = "98"
        Click(1)
        Assert.Equal("98", Table()(5, 1))
    End Sub

    <Fact> Public Sub SaveFileWritesTheTableAndTitlesTheWindow()
        Start()
        Editor.TextBox1.Text = "Sten"
        Click(1)
        ' The cancelled save dialog leaves the file unchanged; the second try answers the save
        ' dialog and then an OK box.
        Answer("Cancel")
        Click(3)
        Assert.StartsWith("Blank" & vbTab, File.ReadAllLines(TableFile)(1))
        Answer("Save")
        Answer("OK")
        Click(3)
        Dim Lines = File.ReadAllLines(TableFile)
        Assert.Equal(6, Lines.Length)
        ' Element 1 in the file reads Sten, Pistol, number -1, list index 1, shifted index 1 Mod 2
        ' - 1 = 0, and field 5 is 15.
        Assert.Equal({"Sten", "Pistol", "-1", "1", "0", "15"}, Lines(1).Split(vbTab).Take(6))
        Assert.Equal(113, Lines(5).Split(vbTab).Length)
        Assert.EndsWith(" - " & TableFile, Editor.Text)
    End Sub

    <Fact> Public Sub AddWeaponAppendsAZeroElementWithItsNumber()
        Start()
        Click(5)
        ' Button 5 appends element 6; its number field holds 6 - 2 = 4 and every other field is
        ' "0", which shows as list index 0 and, in the shifted list, as index 1.
        Assert.Equal(6, Editor.LastElem)
        Assert.Equal(6, Editor.ComboBox0.SelectedIndex)
        Assert.Equal(112, Table().GetUpperBound(0))
        Assert.Equal("4", Table()(2, 6))
        Assert.All(Enumerable.Range(0, 113).Where(Function(y) y <> 2), Sub(y) Assert.Equal("0", Table()(y, 6)))
        Assert.Equal("0", Editor.TextBox1.Text)
        Assert.Equal("4", Editor.ComboBox2.Text)
        Assert.Equal(0, Editor.Weapons(3).SelectedIndex)
        Assert.Equal(1, Editor.Weapons(4).SelectedIndex)
    End Sub

    <Fact> Public Sub RemoveLastAsksAndKeepsTheFirstThreeElements()
        Start()
        Answer("No")
        ' Answering No keeps the element; Yes removes the last one and shrinks the table's second
        ' dimension.
        Click(6)
        Assert.Equal(5, Editor.LastElem)
        Answer("Yes")
        Click(6)
        Assert.Equal(4, Editor.LastElem)
        Assert.Equal(5, Editor.ComboBox0.Items.Count)
        Assert.Equal(4, Table().GetUpperBound(1))
        Assert.Equal("MG42", Table()(0, 4))
        ' Removing the shown element moves the selection up first; element 2 is never removed.
        For i = 1 To 3
            ' The loop removes elements 4 and 3; the third try, at element 2, leaves it in place,
            ' so three elements remain.
            Editor.ComboBox0.SelectedIndex = Editor.LastElem
            Answer("Yes")
            Click(6)
        Next
        Assert.Equal(2, Editor.LastElem)
        Assert.Equal(3, Editor.ComboBox0.Items.Count)
        Assert.Equal(2, Editor.ComboBox0.SelectedIndex)
        Assert.Equal("Rifle M1", Editor.TextBox1.Text)
    End Sub

    <Fact> Public Sub CopyBuffersTheScreenAndLeavesTheElementStored()
        Start()
        Editor.Weapons(5).Text = "99"
        ' Button 7 copies what is on screen, the unsaved 99 included, into Buffer without storing
        ' it in the table.
        Click(7)
        Assert.Equal("Blank", Editor.Buffer(0))
        Assert.Equal("99", Editor.Buffer(5))
        Assert.Equal("15", Table()(5, 1))
        Assert.True(Editor.TextBox2.Visible)
        Assert.Equal("-01 = Blank", Editor.TextBox2.Text)
        ' The tooltip pairs the buffered name with the buffered value of that field.
        Assert.Equal("Blank:  99", Editor.ToolTip1.GetToolTip(Editor.Weapons(5)))
    End Sub

    <Fact> Public Sub PasteTakesEveryCopiedFieldButTheNumber()
        Start()
        ' Before any copy there is nothing to paste.
        Click(8)
        Assert.Equal("15", Table()(5, 1))
        Click(7)
        Editor.ComboBox0.SelectedIndex = 3
        ' Pasting into element 3 keeps its own number, 3 - 2 = 1, and takes every other field from
        ' element 1.
        Click(8)
        Dim Pasted = Table()
        Assert.Equal("1", Pasted(2, 3))
        Assert.All(Enumerable.Range(0, 113).Where(Function(y) y <> 2), Sub(y) Assert.Equal(Pasted(y, 1), Pasted(y, 3)))
        Assert.Equal("001 = Blank", Editor.ComboBox0.Items(3))
        ' Field 5 of element 3 now shows 15, element 1's value.
        Assert.Equal("15", Editor.Weapons(5).Text)
    End Sub

    <Fact> Public Sub NewWindowStartsASecondEditor()
        Start()
        Answer("Open")
        ' Button 13 starts another Form1, which opens its own file dialog.
        Click(13)
        Dim Second = Application.OpenForms.OfType(Of Form1).Single(Function(f) f IsNot Editor)
        Assert.Equal(6, Second.ComboBox0.Items.Count)
        Assert.Equal("Blank", Second.TextBox1.Text)
        ' Cancelling the open dialog closes the window, with a weapons.txt in the start folder too.
        File.Copy(TableFile, "weapons.txt", True)
        Answer("Cancel")
        Click(13)
        ' The window whose dialog was cancelled is disposed, so only the first two remain.
        Assert.Equal(2, Application.OpenForms.OfType(Of Form1).Count(Function(Window) Not Window.IsDisposed))
    End Sub

    <Fact> Public Sub GameFolderAsksAgainAndKeepsATrailingBackslash()
        Start()
        Answer("OK", "/games/base")
        Click(14)
        ' A backslash is appended to the typed folder, both in GameDir and in the stored setting.
        Assert.Equal("/games/base\", Editor.GameDir)
        Assert.Equal("/games/base\", GetSetting("cc3edit", "editor", "GamePath"))
    End Sub

    <Fact> Public Sub LoadFileAndSaveFileRoundTripFieldsByElement()
        Dim Data As Array = Nothing, Last As Integer
        ' LoadFile fills Data ByRef as (field, element) and sets Last to the highest element
        ' index, here 5 for six lines.
        LoadFile(Data, TableFile, Last)
        Assert.Equal(5, Last)
        Assert.Equal({112, 5}, {Data.GetUpperBound(0), Data.GetUpperBound(1)})
        Assert.Equal("MG42", Data(0, 4))
        Assert.Equal("45", Data(5, 4))
        SaveFile(Data, Path.Combine(Dir, "copy.txt"))
        ' SaveFile writes the lines back exactly as read, tab-separated in the same order.
        Assert.Equal(File.ReadAllLines(TableFile), File.ReadAllLines(Path.Combine(Dir, "copy.txt")))
    End Sub

    <Fact> Public Sub MissingTipsOnlyShowAMessage()
        File.Copy("Equals.txt", Path.Combine(Dir, "Equals.txt"), True)
        ' The start folder now holds Equals.txt but no tips.txt; the next test's constructor sets
        ' the folder back.
        Directory.SetCurrentDirectory(Dir)
        ' OK closes the message about the missing tips, and the editor still loads the table.
        Answer("OK")
        Start()
        Assert.Equal("Blank", Editor.TextBox1.Text)
        Assert.Equal(6, Editor.ComboBox0.Items.Count)
    End Sub

End Class
