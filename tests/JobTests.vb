Imports System.IO

''' <summary>
''' One test for each job of the program, run as a user runs it: through the main form, with the
''' stand-in scanner fed from the test's own feeder folder.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' Thin wrapper over the shared Session.Find for controls on a form passed in, such as the
    ''' dialog handed to a Configure or Answer callback.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal owner As Control, ByVal name As String) As T
        Return Session.Find(Of T)(owner, name)
    End Function

    ''' <summary>
    ''' A default Session shows the UV picture at start, and bUV:=False hides both that picture and
    ''' its label. An empty Seen means no message box was raised while starting.
    ''' </summary>
    <Fact>
    Public Sub StartOpensTheMainWindowWithTheUVBoxOnlyOnAUVModel()
        Using s As New Session()
            s.Start()
            Assert.Equal("TM-S Sample Program", s.Form.Text)
            Assert.Equal("Configuration", s.Find(Of Button)("btnConfig").Text)
            Assert.True(s.Find(Of PictureBox)("stImage4Front100UV").Visible)
            Assert.Empty(s.Seen)
        End Using
        Using s As New Session(bUV:=False)
            s.Start()
            Assert.False(s.Find(Of PictureBox)("stImage4Front100UV").Visible)
            Assert.False(s.Find(Of Label)("stText4Front100UV").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutScannerAsksToConnectItAndCancelClosesTheProgram()
        ' With no scanner the program raises exactly one message, ERR_NO_PRINTER with its number
        ' -30. Answering it with Cancel must leave the main form disposed.
        Using s As New Session(bScanner:=False)
            s.Answer = Function(d) DialogResult.Cancel
            s.Start()
            Assert.Equal(1, s.Seen.Count)
            Assert.StartsWith("ERR_NO_PRINTER (-30): Cannot communicate with the scanner.", s.Seen(0))
            Assert.True(s.Form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub ScanChecksShowsEachDocumentAndSavesItsImagesAndMicr()
        Using s As New Session()
            ' In the stub's parsing, this line gives transit 123456780 (9 digits, so USA, bank
            ' number 5678), on-us field "9876543210U 0101", account 9876543210, serial 0101 and
            ' amount 0000012550. The second line has no A symbols, so its amount stays Nothing
            ' while account 5555 and serial 0202 are still parsed.
            s.AddDocument("a", "T123456780T 9876543210U 0101 A0000012550A")
            s.AddDocument("b", "T011000028T 5555U 0202")
            s.Start()
            s.Configure(Sub(d)
                            Find(Of CheckBox)(d, "btnCheckSCSaveFile").Checked = True
                            Find(Of CheckBox)(d, "btnCheckMISaveFile").Checked = True
                        End Sub)

            ' The first scan must put the first document's MICR line in edtMicrText and an image
            ' in each of the four picture boxes, UV included.
            s.Scan()
            Assert.Equal("T123456780T 9876543210U 0101 A0000012550A", s.Find(Of TextBox)("edtMicrText").Text)
            For Each box As String In {"stImage4Front200BW", "stImage4Back200BW", "stImage4Front100GS", "stImage4Front100UV"}
                Assert.NotNull(s.Find(Of PictureBox)(box).Image)
            Next
            ' Saved files go to a ScanResult folder under the feeder folder and are numbered per
            ' scan: 001 for the first and 002 for the second.
            Dim results As String = Path.Combine(s.Feed, "ScanResult")
            Using tif As Image = Image.FromFile(Path.Combine(results, "001_Image_Front.tif"))
                Assert.Equal(1200, tif.Width)
            End Using
            For Each name As String In {"001_Image_Back.tif", "001_Image_Front.jpg", "001_Image_UV_Front.jpg"}
                Using img As Image = Image.FromFile(Path.Combine(results, name))
                    Assert.True(img.Width > 0)
                End Using
            Next
            Dim micr As String = File.ReadAllText(Path.Combine(results, "001.Micr.txt"))
            ' These lines check the parsed fields from the trace above, written as name = value
            ' with the names padded to one column.
            Assert.Contains("MicrAccountNumber = 9876543210", micr)
            Assert.Contains("MicrTransitNumber = 123456780", micr)
            Assert.Contains("MicrAmount        = 0000012550", micr)

            s.Scan()
            Assert.Equal("T011000028T 5555U 0202", s.Find(Of TextBox)("edtMicrText").Text)
            Assert.True(File.Exists(Path.Combine(results, "002.Micr.txt")))
            Assert.Empty(s.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub ScanCardShowsColourImages()
        Using s As New Session()
            s.AddDocument("card", Nothing, KnownColor.LightCoral)
            s.Start()
            s.Configure(Sub(d)
                            Find(Of RadioButton)(d, "btnRadioSMCard").Checked = True
                            Find(Of CheckBox)(d, "btnCheckSCSaveFile").Checked = True
                        End Sub)
            ' On card media, the box named for the 200 DPI black-and-white front shows the 300 DPI
            ' colour front instead, and its label says so before any scan.
            Assert.Equal("Front, 300DPI, Color", s.Find(Of Label)("stText4Front200BW").Text)

            s.Scan()
            ' LightCoral is R 240, G 128, B 128, so a centre pixel passes R > G + 50 (240 > 178)
            ' only if the colour survived. The grayscale check below needs R and G within 10,
            ' which a colour pixel of this card fails by 112.
            Dim front As New Bitmap(s.Find(Of PictureBox)("stImage4Front200BW").Image)
            Dim c As Color = front.GetPixel(front.Width \ 2, front.Height \ 2)
            Assert.True(c.R > c.G + 50, c.ToString())
            ' The saved front colour image is not overwritten by the front grayscale one.
            Using saved As New Bitmap(Path.Combine(s.Feed, "ScanResult", "001_Image_Color_Front.jpg"))
                c = saved.GetPixel(saved.Width \ 2, saved.Height \ 2)
                Assert.True(c.R > c.G + 50, c.ToString())
            End Using
            ' Both front files exist for one card, and each must keep its own kind of image.
            Using saved As New Bitmap(Path.Combine(s.Feed, "ScanResult", "001_Image_Front.jpg"))
                c = saved.GetPixel(saved.Width \ 2, saved.Height \ 2)
                Assert.True(Math.Abs(CInt(c.R) - c.G) < 10, c.ToString())
            End Using
            Assert.Contains("document 001 ejected to the main pocket", s.PrintOut)
        End Using
    End Sub

    <Fact>
    Public Sub CancelStopsARunningScanAfterTheCurrentDocumentOnly()
        Using s As New Session()
            For Each name As String In {"a", "b", "c"}
                s.AddDocument(name, "T123456780T 1U")
            Next
            s.Start()
            ' Cancel with no scan running must give ERR_WITHOUT_CB (-130) as the only message.
            s.Click("btnScanCancel")
            Assert.Equal(1, s.Seen.Count)
            Assert.StartsWith("ERR_WITHOUT_CB (-130): The scanner is not in operation.", s.Seen(0))

            s.Configure(Sub(d)
                            ' With 0 documents the scan is not limited to one document. The test
                            ' then expects the cancel clicked from inside the confirmation dialog
                            ' to stop the run after document 001, so b and c are never numbered.
                            Find(Of NumericUpDown)(d, "udNumberOfDocuments").Value = 0
                            Find(Of RadioButton)(d, "btnRadioAMConfirmation").Checked = True
                            Find(Of CheckBox)(d, "btnCheckACConfirmationByUser").Checked = True
                        End Sub)
            ' Clicking btnScanCancel on the main form while the confirmation dialog is open is a
            ' cancel during a running scan. Returning OK still lets the current document be
            ' ejected.
            s.Answer = Function(d)
                           If TypeOf d Is ConfirmationForm Then
                               Session.Click(s.Form, "btnScanCancel")
                           End If
                           Return DialogResult.OK
                       End Function
            s.Scan()
            Assert.Contains("document 001 ejected to the main pocket", s.PrintOut)
            Assert.Contains("scan cancelled", s.PrintOut)
            Assert.DoesNotContain("document 002", s.PrintOut)
        End Using
    End Sub

    ''' <summary>
    ''' Flattens the control tree depth first, each control followed by all of its descendants in
    ''' Controls order, so controls inside group boxes and panels are reached too.
    ''' </summary>
    Private Shared Function Controls(ByVal owner As Control) As IEnumerable(Of Control)
        Return owner.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ''' <summary>The state of every setting control of the Configuration dialog.</summary>
    Private Shared Function Settings(ByVal d As Form) As String
        ' Every control gives Name=value. Check boxes and radio buttons give True or False,
        ' up-downs their value and combo boxes their SelectedIndex (-1 when none). Other controls
        ' give an empty value, so only the setting controls can make two snapshots differ.
        Return String.Join(" ", Controls(d).Select(Function(c) c.Name & "=" & _
            If(TypeOf c Is CheckBox, CStr(CType(c, CheckBox).Checked), _
            If(TypeOf c Is RadioButton, CStr(CType(c, RadioButton).Checked), _
            If(TypeOf c Is NumericUpDown, CStr(CType(c, NumericUpDown).Value), _
            If(TypeOf c Is ComboBox, CStr(CType(c, ComboBox).SelectedIndex), ""))))))
    End Function

    ''' <summary>
    ''' The first Configure's changes must survive reopening the dialog. The second passes
    ''' btnCancel, so its changes must not: both reopened snapshots are compared with the one taken
    ''' inside the first dialog.
    ''' </summary>
    <Fact>
    Public Sub ConfigurationKeepsEverySettingThroughOkAndCancel()
        Using s As New Session()
            s.Start()
            Dim expected As String = Nothing
            s.Configure(Sub(d)
                            ' Every check box is ticked, so a setting that reverts on OK shows as
                            ' a difference in the snapshot.
                            For Each box As CheckBox In Controls(d).OfType(Of CheckBox)()
                                box.Checked = True
                            Next
                            For Each radio As String In {"btnRadioSMCard", "btnRadioMFCMC7", "btnRadioPTElectronic", "btnRadioPMDataWaiting", "btnRadioAMConfirmation"}
                                Find(Of RadioButton)(d, radio).Checked = True
                            Next
                            ' The two combo box indexes of 2 need at least three items in each
                            ' list.
                            Find(Of NumericUpDown)(d, "udNumberOfDocuments").Value = 7
                            Find(Of ComboBox)(d, "cmbSCMergeUV").SelectedIndex = 2
                            Find(Of ComboBox)(d, "cmbEjectPocket").SelectedIndex = 2
                            expected = Settings(d)
                        End Sub)
            Dim reopened As String = Nothing
            s.Configure(Sub(d) reopened = Settings(d))
            Assert.Equal(expected, reopened)

            ' These changes are made only to be thrown away by btnCancel.
            s.Configure(Sub(d)
                            For Each box As CheckBox In Controls(d).OfType(Of CheckBox)()
                                box.Checked = False
                            Next
                            Find(Of RadioButton)(d, "btnRadioSMCheckPaper").Checked = True
                        End Sub, "btnCancel")
            s.Configure(Sub(d) reopened = Settings(d))
            Assert.Equal(expected, reopened)
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurationReachesTheDriverAndTheImageLabels()
        Using s As New Session()
            s.AddDocument("a", "T123456780T 9876543210U 0101")
            s.Start()
            s.Configure(Sub(d)
                            Find(Of CheckBox)(d, "btnCheckMIClearSpace").Checked = True
                            Find(Of ComboBox)(d, "cmbSCMergeUV").SelectedIndex = 1
                        End Sub)
            Assert.Equal("Front, 100DPI, Grayscale, UV merged", s.Find(Of Label)("stText4Front100GS").Text)
            s.Scan()
            ' ClearSpace removes every space from the trimmed line, so "T123456780T 9876543210U
            ' 0101" becomes this text.
            Assert.Equal("T123456780T9876543210U0101", s.Find(Of TextBox)("edtMicrText").Text)
        End Using
    End Sub

    ''' <summary>
    ''' Each cleaning takes one sheet from the feeder. With the feeder empty, the second click must
    ''' give ERR_PAPERINSERT_TIMEOUT (-300) as the only message.
    ''' </summary>
    <Fact>
    Public Sub MicrCleaningTakesOneSheetFromTheFeeder()
        Using s As New Session()
            s.AddDocument("sheet")
            s.Start()
            s.Click("btnMicrCleaning")
            Assert.Contains("MICR head cleaned with sheet.png", s.PrintOut)
            Assert.Empty(s.Seen)
            s.Click("btnMicrCleaning")
            Assert.Equal(1, s.Seen.Count)
            Assert.StartsWith("ERR_PAPERINSERT_TIMEOUT (-300): Paper insertion timeout.", s.Seen(0))
        End Using
    End Sub

    <Fact>
    Public Sub IqaShowsTheResultOfEachEnabledTest()
        Using s As New Session()
            s.AddDocument("a_dark", Nothing, KnownColor.Black)
            s.AddDocument("b_normal")
            s.Start()
            s.Configure(Sub(d)
                            Find(Of CheckBox)(d, "btnCheckIQADetect").Checked = True
                            Find(Of CheckBox)(d, "btnCheckIQTooDark").Checked = True
                        End Sub)
            ' The result dialog is read from the form's m_IqaResultDlg field, so its boxes can be
            ' checked while the dialog is hidden.
            Dim dlg As IqaResultForm = s.Field(Of IqaResultForm)("m_IqaResultDlg")
            Assert.False(Find(Of TextBox)(dlg, "edtIQTooLight").Enabled)
            Assert.True(Find(Of TextBox)(dlg, "edtIQTooDark").Enabled)

            s.Scan()
            ' The black document fails TooDark and raises one ERR_SCN_IQA(-1120) message, with no
            ' space before the number, unlike the other messages here.
            Assert.Equal("Not Pass.", Find(Of TextBox)(dlg, "edtIQTooDark").Text)
            Assert.Equal({"ERR_SCN_IQA(-1120): It did not pass in IQA test."}, s.Seen)
            s.Scan()
            ' The normal document passes, and the message count stays at one, so a pass raises
            ' nothing.
            Assert.Equal("Pass.", Find(Of TextBox)(dlg, "edtIQTooDark").Text)
            Assert.Equal(1, s.Seen.Count)

            ' btnIqaResult toggles the dialog: the first click shows it and the second hides it.
            s.Click("btnIqaResult")
            Assert.True(dlg.Visible)
            s.Click("btnIqaResult")
            Assert.False(dlg.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub IqaCancelStopsTheBatchAndEjectsTheDocumentToTheChosenPocket()
        Using s As New Session()
            s.AddDocument("a_dark", Nothing, KnownColor.Black)
            s.AddDocument("b_normal")
            s.Start()
            s.Configure(Sub(d)
                            Find(Of NumericUpDown)(d, "udNumberOfDocuments").Value = 0
                            Find(Of CheckBox)(d, "btnCheckIQADetect").Checked = True
                            Find(Of CheckBox)(d, "btnCheckIQTooDark").Checked = True
                            Find(Of CheckBox)(d, "btnCheckIQCancel").Checked = True
                            Find(Of ComboBox)(d, "cmbEjectPocket").SelectedIndex = 1
                        End Sub)
            s.Scan()
            Assert.Contains("document 001 ejected to the sub pocket", s.PrintOut)
            Assert.DoesNotContain("document 002", s.PrintOut)
        End Using
    End Sub

    <Fact>
    Public Sub ConfirmationAsksThePocketForEachCheckAndRescanPutsItBack()
        Using s As New Session()
            s.AddDocument("a", "T111111111T 1U")
            s.AddDocument("b", "T222222222T 2U")
            s.Start()
            s.Configure(Sub(d)
                            Find(Of RadioButton)(d, "btnRadioAMConfirmation").Checked = True
                            Find(Of CheckBox)(d, "btnCheckACConfirmationByUser").Checked = True
                        End Sub)
            ' Answer runs for each dialog shown. Only confirmation dialogs are counted: the first
            ' chooses the sub pocket, the second ticks cancel (rescan), and later ones keep the
            ' defaults.
            Dim asked As Integer = 0
            s.Answer = Function(d)
                           If TypeOf d Is ConfirmationForm Then
                               asked += 1
                               If asked = 1 Then Find(Of RadioButton)(d, "btnRadioEPSubPocket").Checked = True
                               If asked = 2 Then Find(Of CheckBox)(d, "btnCheckCancel").Checked = True
                           End If
                           Return DialogResult.OK
                       End Function

            s.Scan()
            Assert.Contains("document 001 ejected to the sub pocket", s.PrintOut)
            s.Scan()
            ' The cancelled confirmation returns b to the feeder. The third scan must therefore
            ' read b's MICR line again, as document 003, since documents are numbered per scan
            ' rather than per sheet.
            Assert.Contains("document 002 returned to the feeder", s.PrintOut)
            s.Scan()
            Assert.Equal(3, asked)
            Assert.Equal("T222222222T 2U", s.Find(Of TextBox)("edtMicrText").Text)
            Assert.Contains("document 003 ejected to the main pocket", s.PrintOut)
        End Using
    End Sub

    <Fact>
    Public Sub EndorsementPrintsOrStampsEachDocument()
        Using s As New Session()
            ' All four documents carry the same MICR line, so the back images of documents 003 and
            ' 004 differ only by the endorsement.
            For Each name As String In {"a", "b", "c", "d"}
                s.AddDocument(name, "T123456780T 1U")
            Next
            s.Start()
            s.Configure(Sub(d) Find(Of RadioButton)(d, "btnRadioPTPhysical").Checked = True)
            s.Scan()
            ' The trailing newline makes this a check of the exact physical text, with no payee
            ' suffix.
            Assert.Contains("document 001 endorsed: FOR DEPOSIT ONLY" & Environment.NewLine, s.PrintOut)

            s.Configure(Sub(d) Find(Of RadioButton)(d, "btnRadioPTPhysicalPayee").Checked = True)
            s.Scan()
            Assert.Contains("document 002 endorsed: FOR DEPOSIT ONLY (payee endorsement)", s.PrintOut)

            s.Configure(Sub(d) Find(Of RadioButton)(d, "btnRadioPTNone").Checked = True)
            s.Scan()
            Assert.DoesNotContain("document 003 endorsed", s.PrintOut)
            ' With no endorsement, the dark pixel count of the back image becomes the baseline for
            ' the electronic one.
            Dim plain As Integer = Session.DarkPixels(s.Field(Of Bitmap)("m_Image4Back200BW"))

            s.Configure(Sub(d) Find(Of RadioButton)(d, "btnRadioPTElectronic").Checked = True)
            s.Scan()
            ' An electronic endorsement must add more than 100 dark pixels to the back image and
            ' print no endorsement line.
            Assert.True(Session.DarkPixels(s.Field(Of Bitmap)("m_Image4Back200BW")) > plain + 100)
            Assert.DoesNotContain("document 004 endorsed", s.PrintOut)
            Assert.Empty(s.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub PaperJamAndMissingMicrGiveTheProgramsMessages()
        Using s As New Session()
            s.AddDocument("a_jam", "T123456780T 1U")
            s.AddDocument("b")
            s.Start()
            s.Scan()
            Assert.Equal(1, s.Seen.Count)
            ' The a_jam document must give the program's paper jam message as the only message.
            Assert.StartsWith("Paper Jam Error: Paper jam occurred.", s.Seen(0))
            s.Scan()
            ' The second document's missing MICR line shows as ERR_MICR_NODATA(-1040) in the MICR
            ' box. This matches the stub's Read result for a missing or blank line. Seen stays at
            ' one, so no message box is raised for it.
            Assert.Equal("ERR_MICR_NODATA(-1040)", s.Find(Of TextBox)("edtMicrText").Text)
            Assert.Contains("document 001 ejected to the main pocket", s.PrintOut)
            Assert.Equal(1, s.Seen.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheDeviceAndTheWindowWithoutAnError()
        Using s As New Session()
            s.Start()
            s.Click("btnExit")
            Session.Pump()
            Assert.True(s.Form.IsDisposed)
            ' PrintOut must equal this single line, so exiting only closes the device and touches
            ' no document.
            Assert.Equal("device closed" & Environment.NewLine, s.PrintOut)
            Assert.Empty(s.Seen)
        End Using
    End Sub
End Class
