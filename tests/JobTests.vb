Imports System.Reflection

''' <summary>
''' Each job of the menu, through its screen's own code, with the program's message boxes answered.
''' </summary>
Public Class JobTests

    Private ReadOnly SurveyFile As String = Path.Combine(TestProgram.DataDir, "HJ_R08_CyosaData.txt")

    <Fact>
    Public Sub AttachSheetRegisteredIsReadByTheMenu()
        ' Each test starts the program before any screen, setting or data file is used.
        TestProgram.Start()
        ' The menu is shown first: frmAttach is shown owned by it, and the saved sheet is read
        ' back through menu.AttachData below.
        Using menu As frmMenu = ShowMenu(), frm As New frmAttach, boxes As New MessageBoxAnswerer(DialogResult.Yes)
            frm.Show(menu)
            frm.txtAssuredTotal.Text = "200" : frm.txtAssuredPage.Text = "2"
            frm.txtSubscriberTotal.Text = "50" : frm.txtSubscriberPage.Text = "1"
            frm.txtSecederTotal.Text = "0" : frm.txtSecederPage.Text = "0"
            frm.radStatus_2.Checked = True
            ' The error check runs before OK. The sheet read back afterwards carries ErrorKubun
            ' "0" for these counts.
            frm.btnErrCheck.PerformClick()
            frm.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Assert.Equal("2", menu.AttachData.HiHokenshaMaisuu)
        End Using
        ' The screens have been disposed by now. The sheet is read again from the file and the
        ' settings, so the asserts check what was written and not only the screen's state.
        Dim attach As Tenpuhyou = getTenpuhyouByFileAndIni()
        Assert.Equal({"200", "2", "50", "1"}, {attach.HiHokenshaSousuu.Trim, attach.HiHokenshaMaisuu.Trim, attach.KanyuushaSousuu.Trim, attach.KanyuushaMaisuu.Trim})
        Assert.Equal("0", attach.ErrorKubun)
    End Sub

    <Fact>
    Public Sub SurveyFormAddedThenDeleted()
        TestProgram.Start()
        ' Three answers are given for the boxes raised while saving and then deleting. They are
        ' consumed in the order the boxes appear.
        Using menu As frmMenu = ShowMenu(), search As New frmSearchData, boxes As New MessageBoxAnswerer(DialogResult.Yes, DialogResult.OK, DialogResult.Yes)
            search.Show(menu)
            ' EditMode 0 with an empty RecordNumber is the new-form mode used by every survey test
            ' here.
            Using frm As New frmSurvey With {.EditMode = 0, .RecordNumber = ""}
                frm.Show(search)
                ' ShowForm fills the screen through its private ShowFormData, so the valid form is
                ' entered without typing each control.
                ShowForm(frm, DatacheckTests.ValidForm())
                frm.btnErrCheck.PerformClick()
                frm.btnOK.PerformClick()
                ' After OK in this mode, the screen is emptied for the next form: the card number
                ' is blank and every combo box in pnlSub has no selection.
                Assert.Equal("", frm.txtInsuranceCard_Number.Text)
                Assert.All(frm.pnlSub.Controls.OfType(Of ComboBox), Sub(c) Assert.Equal(-1, c.SelectedIndex))
            End Using
                ' The first saved form gets record number "0000000001", ten digits, the same
                ' format Survey builds in ReportTests.
                Dim saved As Tyousahyou = ReadSurvey().Convert("0000000001")
            Assert.Equal({"1", "2", "0", "0"}, {saved.HiHokenshaBangou, saved.HiHuyoushaSuu, saved.ErrorKubun, saved.SakujoFlg})
            ' Index 1 is the second dependent of the valid form.
            Assert.Equal("3", CType(saved.HiHuyoushaList(1), TyousahyouHiHuyousha).HiHuyoushaZokugara)

            ' Deleted as the user does it: the delete toggle, the list, a click on the form's row, 削　除.
            search.radDelete.PerformClick()
            ' With the delete toggle on, the search lists the saved forms, so row 0 is the form
            ' just added.
            search.btnSearch.PerformClick()
            ' The timer is set before the click so the delete can be pressed from a Tick that runs
            ' while the click's handling is still under way. It polls every 50 ms for a visible
            ' survey screen.
            Dim deleter As New Timer With {.Interval = 50, .Enabled = True}
            AddHandler deleter.Tick, Sub()
                                         For Each frm As frmSurvey In Application.OpenForms.OfType(Of frmSurvey)().Where(Function(f) f.Visible).ToList()
                                             ' The timer is stopped before the click, so a Tick
                                             ' raised while the delete's boxes are open does not
                                             ' press delete again.
                                             deleter.Stop()
                                             frm.btnDelete.PerformClick()
                                         Next
                                     End Sub
            ' This is the display rectangle of row 0, column 0. The click lands 5 pixels inside
            ' its top-left corner.
            Dim cell As Drawing.Rectangle = search.dgvDataList.GetCellDisplayRectangle(0, 0, False)
            ' OnMouseDown is protected on Control, so it is reached through reflection with a left
            ' single click.
            GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(search.dgvDataList, {New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0)})
            ' The loop pumps messages for up to 20 seconds, re-reading the file each pass until
            ' the form shows SakujoFlg "1".
            Dim until As Date = Now.AddSeconds(20)
            While ReadSurvey().Convert("0000000001").SakujoFlg <> "1" AndAlso Now < until
                Application.DoEvents()
            End While
            ' The timer is disposed here even if it never found a screen.
            deleter.Dispose()
            Assert.Equal("1", ReadSurvey().Convert("0000000001").SakujoFlg)
            ' The deleted form drops out of the refreshed list.
            Assert.Equal(0, search.dgvDataList.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub DependentListsTakeTheKeysOfTheirOwnCell()
        TestProgram.Start()
        Using menu As frmMenu = ShowMenu(), search As New frmSearchData, boxes As New MessageBoxAnswerer()
            search.Show(menu)
            Using frm As New frmSurvey With {.EditMode = 0, .RecordNumber = ""}
                frm.Show(search)
                ShowForm(frm, DatacheckTests.ValidForm())
                Dim grid As clsMyDataGridView = frm.dgvDependentList
                ' The first dependent's era list, on "4", then the empty era of the third row.
                grid.CurrentCell = grid.Rows(0).Cells(3)
                grid.BeginEdit(True)
                grid.CurrentCell = grid.Rows(2).Cells(3)
                grid.BeginEdit(True)
                ' Pending focus and selection messages are handled before the list is checked.
                Application.DoEvents()
                Dim list As ComboBox = DirectCast(grid.EditingControl, ComboBox)
                Assert.Equal(-1, list.SelectedIndex)
                Assert.True(list.Focused)
                ' The open list keeps Enter and Escape: the cell stays in its edit.
                list.DroppedDown = True
                ' Both calls must return False, meaning the grid left the keys to the open list.
                ' With OrElse, Escape is only pressed when Enter returned False.
                Assert.False(PressKey(grid, "ProcessDialogKey", Keys.Enter) OrElse PressKey(grid, "ProcessDataGridViewKey", New KeyEventArgs(Keys.Escape)))
                list.DroppedDown = False
                Assert.True(grid.IsCurrentCellInEditMode AndAlso grid.CurrentCell.ColumnIndex = 3)
                ' Tab from the last column goes on to the next row.
                grid.CurrentCell = grid.Rows(0).Cells(12)
                PressKey(grid, "ProcessDataGridViewKey", New KeyEventArgs(Keys.Tab))
                Assert.Equal(1, grid.CurrentCell.RowIndex)
                ' Row 0 keeps "4" and row 2 stays empty. If maps a Nothing value to "".
                Assert.Equal({"4", ""}, {grid.Rows(0).Cells(3).Value, If(grid.Rows(2).Cells(3).Value, "")})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SurveyFormWithAnErrorIsSavedAsAnError()
        TestProgram.Start()
        Dim form As Tyousahyou = DatacheckTests.ValidForm()
        ' Month "13" is out of range, so the check must list at least one error.
        form.HiHokenshaSeinengetuTuki = "13"
        Using menu As frmMenu = ShowMenu(), search As New frmSearchData, boxes As New MessageBoxAnswerer(DialogResult.Yes)
            search.Show(menu)
            Using frm As New frmSurvey With {.EditMode = 0, .RecordNumber = ""}
                frm.Show(search)
                ShowForm(frm, form)
                frm.btnErrCheck.PerformClick()
                Assert.NotEqual(0, frm.dgvErrorList.Rows.Count)
                ' OK still saves after the error list has been shown, answered Yes, and the saved
                ' form carries ErrorKubun "1".
                frm.btnOK.PerformClick()
            End Using
        End Using
        Assert.Equal("1", ReadSurvey().Convert("0000000001").ErrorKubun)
    End Sub

    <Fact>
    Public Sub SearchAndListShowTheFormsNotDeleted()
        TestProgram.Start()
        ' Three forms are written with divisions 1, 2 and 1. Row 2, the second division-1 form, is
        ' then marked deleted.
        WriteSurveys("1", "2", "1")
        Dim survey As clsSurveyData = ReadSurvey()
        survey.SurveyData.Rows(2)("Delete_Division") = "1"
        survey.Write()
        Using menu As frmMenu = ShowMenu(), boxes As New MessageBoxAnswerer()
            ' The counts leave out the deleted form: 2 in total, 1 of division 1 and 1 of division
            ' 2.
            Assert.Equal({"2", "1", "1"}, {menu.lblTotalComp.Text, menu.lblAssuredComp.Text, menu.lblSubscriberComp.Text})
            Using frm As New frmSearchData
                frm.Show(menu)
                frm.btnSearch.PerformClick()
                Assert.Equal(2, frm.dgvDataList.Rows.Count)
                ' No form has division "3", so the search finds nothing and shows its no-data
                ' message as the only box.
                frm.cmbAssuredDivision.SelectedValue = "3"
                frm.btnSearch.PerformClick()
                Assert.Equal(0, frm.dgvDataList.Rows.Count)
                Assert.Equal({"データが存在しません。"}, boxes.Shown)
            End Using
            Using frm As New frmSurveyList
                frm.Show(menu)
                ' The survey list also shows only the 2 forms that are not deleted.
                Assert.Equal(2, frm.dgvSurveyList.Rows.Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub BatchCorrectionGivesFormsTheSettings()
        TestProgram.Start()
        WriteSurveys("1", "2")
        ' The association number set in the settings is the one batch correction must write into
        ' every row's Assoc column.
        clsMyIni.AssocNo = "10002"
        Using menu As frmMenu = ShowMenu(), frm As New frmSearchData, boxes As New MessageBoxAnswerer(DialogResult.Yes)
            frm.Show(menu)
            frm.btnBatchCorrection.PerformClick()
        End Using
        Assert.All(ReadSurvey().SurveyData.Rows.Cast(Of DataRow), Sub(row) Assert.Equal("10002", row("Assoc")))
    End Sub

    <Fact>
    Public Sub FileCreationIsOffWhileTheCountsCannotBeShown()
        TestProgram.Start()
        WriteSurveys("1")
        Using menu As frmMenu = ShowMenu(), boxes As New MessageBoxAnswerer()
            menu.AttachData = New Tenpuhyou With {.ErrorKubun = "0", .HiHokenshaMaisuu = "1", .KanyuushaMaisuu = "0", .DattaishaMaisuu = "0"}
            ' SetDisp is private and is reached through reflection, so it can be re-run after
            ' AttachData changes.
            Dim setDisp As MethodInfo = GetType(frmMenu).GetMethod("SetDisp", BindingFlags.NonPublic Or BindingFlags.Instance)
            setDisp.Invoke(menu, Nothing)
            ' With numeric form counts the file button is on. A non-numeric count such as "x"
            ' turns it off.
            Assert.True(menu.btnMakeFile.Enabled)
            menu.AttachData.HiHokenshaMaisuu = "x"
            setDisp.Invoke(menu, Nothing)
            Assert.False(menu.btnMakeFile.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyAssociationListTakesNoOk()
        TestProgram.Start()
        ' Clone copies the table's columns without its rows, so the selection screen opens with an
        ' empty list and OK ends in Cancel.
        dtAssoc = dtAssoc.Clone()
        Using frm As New frmSelectAssoc
            frm.Show()
            frm.btnOK.PerformClick()
            Assert.Equal(DialogResult.Cancel, frm.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub SubmissionFileHoldsTheSheetAndEachForm()
        TestProgram.Start()
        ' Three full forms are built; forms(1) gets number "2" and forms(2) is deleted. That
        ' leaves two lines that differ only in the number.
        Dim forms As New ArrayList From {FullForm(), FullForm(), FullForm()}
        CType(forms(1), Tyousahyou).HiHokenshaBangou = "2"
        CType(forms(2), Tyousahyou).SakujoFlg = "1"                    'a deleted form leaves no line
        ' ShowMenu is called only for the menu's AttachData. The default instance is disposed
        ' right after.
        Dim files As New Hashtable From {{"Tenpuhyou", ShowMenu().AttachData}, {"Tyousahyou", forms}}
        Global.hj_KumiaiMenu.My.MyProject.Forms.frmMenu.Dispose()
        SurveyFilesAccessersFactory.getOutputFileWriter().write(files, TestProgram.DataDir & "\")

        Dim lines() As String = File.ReadAllLines(Path.Combine(TestProgram.DataDir, FileNameMaker.getOutputFileName()))
        ' Three lines are expected: the sheet line with 17 fields, then one 154-field line for
        ' each form that is not deleted.
        Assert.Equal(3, lines.Length)
        Assert.Equal(17, lines(0).Split(","c).Length)
        Assert.All(lines.Skip(1), Sub(line) Assert.Equal(154, line.Split(","c).Length))
        ' Field 5 is where the two remaining forms differ, since the number is the only value set
        ' differently between them.
        Assert.NotEqual(lines(1).Split(","c)(5), lines(2).Split(","c)(5))
        ' Exactly one file matching the three-underscore .csv pattern may exist in the data
        ' directory.
        Assert.Single(Directory.GetFiles(TestProgram.DataDir, "*_*_*_*.csv"))
    End Sub

    <Fact>
    Public Sub ReturnWithUnsavedChangesAsksOnce()
        TestProgram.Start()
        Using menu As frmMenu = ShowMenu(), attach As New frmAttach, config As New frmConfig, search As New frmSearchData,
              survey As New frmSurvey With {.EditMode = 0, .RecordNumber = ""}
            ' Each pair is cumulative: one box after the first press, answered No so the dialog
            ' stays open, and a second box after the next press, answered Yes so it closes with
            ' Cancel.
            Assert.Equal({1, 2}, BoxesOfReturn(menu, attach, attach.btnReturn, Sub() attach.txtAssuredTotal.Text = "200"))
            Assert.Equal({1, 2}, BoxesOfReturn(menu, config, config.btnCancel, Sub() config.txtYear.Text = "9"))
            ' The search screen must be shown first because it owns the survey screen.
            search.Show(menu)
            Assert.Equal({1, 2}, BoxesOfReturn(search, survey, survey.btnReturn, Sub() survey.txtInsuranceCard_Code.Text = "9"))
        End Using
    End Sub

    ''' <summary>
    ''' Shows the dialog, changes it and presses 戻る twice, answering No then Yes; the boxes shown
    ''' after each press.
    ''' </summary>
    Private Function BoxesOfReturn(ByVal owner As Form, ByVal frm As Form, ByVal btnReturn As Button, ByVal change As Action) As Integer()
        ' counts collects the running total of boxes after each press, not the number per press.
        Dim counts As New List(Of Integer)
        Using boxes As New MessageBoxAnswerer(DialogResult.No, DialogResult.Yes)
            ' The change is made in Shown so it happens after the dialog has loaded its data and
            ' counts as unsaved.
            AddHandler frm.Shown, Sub()
                                      change()
                                      btnReturn.PerformClick() : counts.Add(boxes.Shown.Count)
                                      btnReturn.PerformClick() : counts.Add(boxes.Shown.Count)
                                  End Sub
            Assert.Equal(DialogResult.Cancel, frm.ShowDialog(owner))
        End Using
        Return counts.ToArray()
    End Function

    ''' <summary>The menu as the program starts it; the screens find their data through it.</summary>
    Private Function ShowMenu() As frmMenu
        ' The screens reach the menu through this default instance, so the tests use it rather
        ' than a new frmMenu.
        Dim menu As frmMenu = Global.hj_KumiaiMenu.My.MyProject.Forms.frmMenu
        menu.Show()
        Return menu
    End Function

    ''' <summary>A key as the grid gets it from its cell's editing control.</summary>
    Private Function PressKey(ByVal grid As clsMyDataGridView, ByVal method As String, ByVal key As Object) As Boolean
        ' Invoke returns Object, and it is converted to Boolean on return.
        Return GetType(clsMyDataGridView).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {key})
    End Function

    ''' <summary>Fills the screen from a form, as the screen does for a saved one.</summary>
    Private Sub ShowForm(ByVal frm As frmSurvey, ByVal form As Tyousahyou)
        ' ShowFormData is private, so it is invoked through reflection with the form as its one
        ' argument.
        GetType(frmSurvey).GetMethod("ShowFormData", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {form})
    End Sub

    ''' <summary>A valid form as the screen and the readers give it: not deleted, with all 16 dependent rows.</summary>
    Private Function FullForm() As Tyousahyou
        Dim form As Tyousahyou = DatacheckTests.ValidForm()
        form.SakujoFlg = "0"
        ' The list is padded with empty dependents until it holds 16, the number of slots a
        ' written form line has.
        While form.HiHuyoushaList.Count < 16
            form.HiHuyoushaList.Add(DatacheckTests.NewDependent("", "", "", "", "", "", "", ""))
        End While
        Return form
    End Function

    Private Function ReadSurvey() As clsSurveyData
        Dim survey As New clsSurveyData
        ' The survey file for this era code and year is the one every test here writes and reads.
        survey.Read("R", "08")
        Return survey
    End Function

    ''' <summary>Writes checked forms of these insured divisions, as data reception does.</summary>
    Private Sub WriteSurveys(ByVal ParamArray divisions() As String)
        ' Forms are numbered 1, 2, 3… in argument order. Each takes its division from the matching
        ' argument and ErrorKubun "0".
        Dim forms As New ArrayList
        For i As Integer = 0 To divisions.Length - 1
            Dim form As Tyousahyou = FullForm()
            form.HiHokenshaBangou = (i + 1).ToString
            form.HiHokenshaKubun = divisions(i)
            form.ErrorKubun = "0"
            forms.Add(form)
        Next
        SurveyFilesAccessersFactory.getTyousahyouInputFileWriter().write(New Hashtable From {{"Tyousahyou", forms}}, TestProgram.DataDir & "\")
    End Sub

End Class
