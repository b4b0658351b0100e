Imports System.IO
Imports System.Linq
Imports System.ComponentModel
Imports System.ComponentModel.Design

Partial Public Class HostTests
    ''' <summary>
    ''' The forms-designer jobs as the user runs them from the tool window, on the host's
    ''' designer windows; the HostTests harness drives the add-in.
    ''' </summary>
    Public Class DesignerTests
        Implements IDisposable

        Private ReadOnly H As New HostTests

        Public Sub Dispose() Implements IDisposable.Dispose
            H.Dispose()
        End Sub

        ''' <summary>Runs the message loop until the tool window's action list is done and its UI enabled again.</summary>
        Private Sub Pump()
            Dim list As Reflection.FieldInfo = GetType(ctlToolWindow).GetField("_ActionList", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim until As Date = Now.AddSeconds(60)
            Do
                Application.DoEvents()
                Threading.Thread.Sleep(5)
            Loop Until list.GetValue(H.Tool) Is Nothing AndAlso H.Tool.tbMain.Enabled OrElse Now > until
            Assert.Null(list.GetValue(H.Tool))
            Assert.True(H.Tool.tbMain.Enabled)
        End Sub

        ''' <summary>The Controls grid's row of a control's property, e.g. "Button1", "Text".</summary>
        Private Function Row(ByVal control As String, ByVal prop As String) As Integer
            Dim g As AxSftTree.AxSftTree = H.Tool.stControls
            For i As Integer = 0 To g.ListCount - 1
                If g.get_CellText(i, 0) = control Then
                    For j As Integer = i + 1 To i + g.get_DependentCount(i, 1)
                        If g.get_CellText(j, 0) = prop Then Return j
                    Next
                End If
            Next
            Return -1
        End Function

        Private Shared Function German() As Integer
            Return CurrentProject.Languages.GetByLCID(7).ControlsColumn
        End Function

        ''' <summary>Opens the project and rescans its controls through the Refresh button's menu.</summary>
        Private Sub Scan(ByVal name As String)
            H.Start(name)
            H.SelectProject()
            Pump()
            H.Press(H.Tool.tbRefresh)
            H.Pick("RescanControls")
            Pump()
        End Sub

        ''' <summary>Adds German to the project through the toolbar.</summary>
        Private Sub AddGerman()
            H.Reply(Of frmAddLanguage)(Sub(f)
                                           f.LangList.SelectedLcId = 7
                                           f.btOk.PerformClick()
                                       End Sub)
            H.Press(H.Tool.tbAddLanguage)
            Pump()
        End Sub

        ''' <summary>Clicks the German cell of the control's Text, which opens the designer in German, and types the text.</summary>
        Private Sub Translate(ByVal control As String, ByVal text As String)
            H.Click(H.Tool.stControls, Row(control, "Text"), German())
            Pump()
            H.Type(H.Tool.stControls, text)
            Pump()
        End Sub

        ''' <summary>An item of the Resources button's menu.</summary>
        Private Sub Resources(ByVal key As String)
            H.Press(H.Tool.tbResources)
            H.Pick(key)
            Pump()
        End Sub

        ''' <summary>The form's designer window, opened (and activated) as the user does.</summary>
        Private Function Designer(ByVal name As String) As IDesignerHost
            Dim w As EnvDTE.Window = CType(H.D.P, EnvDTE.DTE).Solution.Projects.Item(1).ProjectItems.Item(If(name = "VbApp", "Form1.vb", "Form1.cs")).Open(EnvDTE.Constants.vsViewKindDesigner)
            w.Activate()
            Return CType(w.Object, IDesignerHost)
        End Function

        Private Sub CloseDesigner()
            H.D.Windows.All.First(Function(w) w.Caption.EndsWith("[Design]")).Close(EnvDTE.vsSaveChanges.vsSaveChangesYes)
        End Sub

        Private Shared Function Language(ByVal host As IDesignerHost) As String
            Return CType(TypeDescriptor.GetProperties(host.RootComponent)("Language").GetValue(host.RootComponent), Globalization.CultureInfo).Name
        End Function

        Private Sub WriteResx(ByVal file As String, ByVal key As String, ByVal value As String)
            Using w As New Resources.ResXResourceWriter(Path.Combine(H.Dir, file))
                w.AddResource(key, value)
            End Using
        End Sub

        Private Function ReadResx(ByVal file As String) As Generic.Dictionary(Of String, String)
            Using r As New Resources.ResXResourceReader(Path.Combine(H.Dir, file))
                Return r.Cast(Of DictionaryEntry)().ToDictionary(Function(e) CStr(e.Key), Function(e) TryCast(e.Value, String))
            End Using
        End Function

        ''' <summary>What the user sees at a cell of the Controls grid: the mouse rests on it (tip gets its tooltip) and the colour there.</summary>
        Private Function Look(ByVal r As Integer, ByVal c As Integer, ByRef tip As String) As Drawing.Color
            Dim t As AxSftTree.AxSftTree = H.Tool.stControls, grid As Control = t.Controls(0), hit As Integer() = {-1, -1}, x As Integer = 1, y As Integer = 0, text As String = Nothing
            Dim probe As AxSftTree._DSftTreeEvents_ToolTipCellEventHandler = Sub(s, e)
                                                                                 hit = {e.itemIndex, e.colNum}
                                                                                 text = e.text
                                                                             End Sub
            AddHandler t.ToolTipCell, probe
            t.MakeCellVisible(r, CShort(c))
            Do Until hit(0) = r OrElse y > grid.Height : y += 2 : Send(grid, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0)) : Loop
            Do Until hit(1) = c OrElse x > grid.Width : x += 4 : Send(grid, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0)) : Loop
            RemoveHandler t.ToolTipCell, probe
            tip = text
            Using b As New Drawing.Bitmap(grid.Width, grid.Height)
                grid.DrawToBitmap(b, New Drawing.Rectangle(0, 0, grid.Width, grid.Height))
                Return b.GetPixel(x, y)
            End Using
        End Function

        <Theory, InlineData("VbApp", "Button1", "Label1"), InlineData("CsApp", "button1", "label1")>
        Public Sub ControlsScan_ListsEachFormsControlsAndTheirTexts(ByVal name As String, ByVal button As String, ByVal label As String)
            Scan(name)
            Dim g As AxSftTree.AxSftTree = H.Tool.stControls
            Assert.Equal("Greet", g.get_CellText(Row(button, "Text"), 3))
            Assert.Equal("Your name:", g.get_CellText(Row(label, "Text"), 3))
            Assert.Equal("Form1", g.get_CellText(Row("Form1", "Text"), 3))
            Assert.DoesNotContain("frmError", H.Seen)
        End Sub

        ''' <summary>Sets "Scan Init Comp" in Project Properties, with "Always rescan controls" off, and rescans through the Refresh button's menu.</summary>
        Private Sub Rescan(ByVal initComp As Boolean, ByVal key As String)
            H.Reply(Of frmProjectProperties)(Sub(f)
                                                 f.PrjProps.chkScanInitComp.Checked = initComp
                                                 f.PrjProps.chkAlwaysScanControls.Checked = False
                                                 f.btOk.PerformClick()
                                             End Sub)
            H.Press(H.Tool.tbProjectProperties)
            H.Press(H.Tool.tbRefresh)
            H.Pick(key)
            Pump()
        End Sub

        <Fact>
        Public Sub ScanningInitializeComponent_ListsTheFormsControls()
            Scan("VbApp")
            Rescan(True, "RescanControls")
            Assert.Equal("Greet", H.Tool.stControls.get_CellText(Row("Button1", "Text"), 3))
            Assert.DoesNotContain("frmError", H.Seen)
        End Sub

        <Fact>
        Public Sub AProjectScannedThroughInitializeComponent_ReopensWithTheFormsName()
            Scan("VbApp")
            Rescan(True, "RescanControls")
            H.Restart()
            H.SelectProject()
            Pump()
            Assert.Equal("Form1", H.Tool.stControls.get_CellText(Row("Form1", "Text"), 3))
            Assert.NotEqual("", H.Tool.stControls.get_CellText(Row("Form1", "Text"), 2))
            Assert.DoesNotContain("frmError", H.Seen)
        End Sub

        <Theory, InlineData("VbApp", "Button1"), InlineData("CsApp", "button1")>
        Public Sub ATranslationTypedForAButton_ReachesTheDesignerForThatCulture(ByVal name As String, ByVal button As String)
            Scan(name)
            AddGerman()
            Translate(button, "Grüßen")
            Dim host As IDesignerHost = Designer(name)
            Assert.Equal("de", Language(host))
            Assert.Equal("Grüßen", CType(host.Container.Components(button), Control).Text)
            Assert.Equal("Grüßen", H.Tool.stControls.get_CellText(Row(button, "Text"), German()))
            Assert.Equal("Grüßen", H.Db("SELECT LanguageText FROM GeneralTexts WHERE LanguageID = 7"))
            Assert.DoesNotContain("frmError", H.Seen)
        End Sub

        <Theory, InlineData("VbApp", "Label1"), InlineData("CsApp", "label1")>
        Public Sub SpaceOnAProperty_UnmarksAndMarksItForTranslation(ByVal name As String, ByVal label As String)
            Scan(name)
            Dim sql As String = "SELECT Selected FROM Properties WHERE Name = '" & label & ".Text'"
            Assert.True(CBool(H.Db(sql)))
            H.Tool.stControls.ListIndex = Row(label, "Text")
            H.Key(H.Tool.stControls, Keys.Space)
            Assert.False(CBool(H.Db(sql)))
            H.Key(H.Tool.stControls, Keys.Space)
            Assert.True(CBool(H.Db(sql)))
            Assert.DoesNotContain("frmError", H.Seen)
        End Sub

        <Theory, InlineData("VbApp"), InlineData("CsApp")>
        Public Sub LanguageCombo_SwitchesTheDesigner_AndAllNeutralResetsEveryDesigner(ByVal name As String)
            Scan(name)
            AddGerman()
            Designer(name)
            Assert.True(H.Tool.cboLangauges.Enabled)
            H.Tool.cboLangauges.SelectedItem = H.Tool.cboLangauges.Items.Cast(Of MyCultureInfo)().First(Function(c) c.CultureInfo.LCID = 7)
            Pump()
            Assert.Equal("de", Language(Designer(name)))
            CloseDesigner()
            Assert.Equal("de", Language(Designer(name)))
            CloseDesigner()
            H.Press(H.Tool.tbAllNeutral)
            Pump()
            Assert.Equal("", Language(Designer(name)))
            Assert.DoesNotContain("frmError", H.Seen)
        End Sub

        <Theory, InlineData("VbApp", "Button1", False), InlineData("VbApp", "Button1", True), InlineData("CsApp", "button1", False), InlineData("CsApp", "button1", True)>
        Public Sub Export_WritesTheGermanTranslationIntoFormDeResx(ByVal name As String, ByVal button As String, ByVal quick As Boolean)
            Scan(name)
            AddGerman()
            Translate(button, "Grüßen")
            H.Reply(Of frmExportToResX)(Sub(f)
                                            f.cbQuickExport.Checked = quick
                                            f.btExport.PerformClick()
                                        End Sub)
            Resources("ExportResources")
            H.D.ExecuteCommand("File.SaveAll", "")
            Assert.Equal("Grüßen", ReadResx("Form1.de.resx")(button & ".Text"))
            Assert.DoesNotContain("frmError", H.Seen)
        End Sub

        <Theory, InlineData("VbApp", "Form1.vb", "Sub ml_UpdateControls", "Label1", ", ""C:\Temp"" )"), InlineData("CsApp", "Form1.cs", "void ml_UpdateControls", "label1", ", ""C:\\Temp"" )")>
        Public Sub AlternativeSupport_AddsAndRemovesMlUpdateControls(ByVal name As String, ByVal form As String, ByVal method As String, ByVal label As String, ByVal literal As String)
            Scan(name)
            AddGerman()
            ' A current text with a backslash is written as a literal of the form's language.
            H.Click(H.Tool.stControls, Row(label, "Text"), 3)
            Pump()
            H.Type(H.Tool.stControls, "C:\Temp")
            Pump()
            H.Reply(Of frmProjectProperties)(Sub(f)
                                                 f.PrjProps.rbAlternative.Checked = True
                                                 f.btOk.PerformClick()
                                             End Sub)
            H.Press(H.Tool.tbProjectProperties)
            For Each add As Boolean In {True, False}
                H.Reply(Of frmAlternativeRuntimeSupport)(Sub(f)
                                                             Dim b As Button = If(add, f.btAdd, f.btRemove)
                                                             b.PerformClick()
                                                             f.Close()
                                                         End Sub)
                Resources("AlternativeSupport")
                H.D.ExecuteCommand("File.SaveAll", "")
                Assert.Equal(add, File.ReadAllText(Path.Combine(H.Dir, form)).Contains(method))
                Assert.Equal(add, File.ReadAllText(Path.Combine(H.Dir, form)).Contains(literal))
                Assert.DoesNotContain("frmError", H.Seen)
            Next
        End Sub

        <Theory, InlineData("VbApp", "Button1"), InlineData("CsApp", "button1")>
        Public Sub Compare_MarksACellThatDiffersFromTheResx(ByVal name As String, ByVal button As String)
            Scan(name)
            AddGerman()
            WriteResx("Form1.de.resx", button & ".Text", "Hallo")
            Resources("CompareResources")
            Dim tip As String = Nothing
            Assert.Equal(Drawing.Color.PapayaWhip.ToArgb(), Look(Row(button, "Text"), German(), tip).ToArgb())
            Assert.Equal("DB:Greet" & vbCrLf & "ResX:Hallo", tip)
            Assert.Equal(Drawing.Color.White.ToArgb(), Look(Row("Form1", "Text"), German(), tip).ToArgb())
            Assert.DoesNotContain("frmError", H.Seen)
        End Sub

        <Fact>
        Public Sub CompareAfterAnInitializeComponentScan_MarksTheEditedCell()
            Scan("VbApp")
            Rescan(True, "RescanControls")
            AddGerman()
            Rescan(False, "FullRescan")
            WriteResx("Form1.de.resx", "Button1.Text", "Hallo")
            Resources("CompareResources")
            Dim tip As String = Nothing
            Assert.Equal(Drawing.Color.PapayaWhip.ToArgb(), Look(Row("Button1", "Text"), German(), tip).ToArgb())
            Assert.DoesNotContain("frmError", H.Seen)
        End Sub

        <Theory, InlineData("VbApp", "Button1"), InlineData("CsApp", "button1")>
        Public Sub Import_BringsAValueFromFormFrResxIntoTheGrid(ByVal name As String, ByVal button As String)
            Scan(name)
            WriteResx("Form1.fr.resx", button & ".Text", "Saluer")
            H.Reply(Of frmImportFromResX)(Sub(f) f.btImport.PerformClick())
            Resources("ImportResources")
            Dim fr As Integer = CurrentProject.Languages.GetByRfc1766Name("fr").ControlsColumn
            Assert.Equal("Saluer", H.Tool.stControls.get_CellText(Row(button, "Text"), fr))
            Assert.Equal("Saluer", H.Db("SELECT LanguageText FROM GeneralTexts WHERE LanguageID = 12"))
            Assert.DoesNotContain("frmError", H.Seen)
        End Sub

        <Fact>
        Public Sub ImportAndCompare_LeaveTheRowsOfAListViewItemDeletedSinceTheScan()
            H.Start("VbApp")
            Dim form As String = Path.Combine(H.Dir, "Form1.Designer.vb")
            File.WriteAllText(form, File.ReadAllText(form).Replace("        Me.Name = ""Form1""", String.Join(vbLf, {"        Me.ListView1 = New System.Windows.Forms.ListView()", "        Me.ListView1.Text = ""Fruit""", "        Me.ListView1.Items.Add(""Alpha"")", "        Me.Controls.Add(Me.ListView1)", "        Me.Name = ""Form1"""})))
            H.SelectProject()
            Pump()
            H.Press(H.Tool.tbRefresh)
            H.Pick("RescanControls")
            Pump()
            CType(Designer("VbApp").Container.Components("ListView1"), ListView).Items.Clear()
            WriteResx("Form1.fr.resx", "ListView1.Text", "Obst")
            H.Reply(Of frmImportFromResX)(Sub(f) f.btImport.PerformClick())
            Resources("ImportResources")
            Dim fr As Integer = CurrentProject.Languages.GetByRfc1766Name("fr").ControlsColumn
            ' The ListView's own Text is neither imported into the item's row nor compared with it.
            Assert.Equal("Alpha", H.Tool.stControls.get_CellText(Row("Items(0)", "Text"), fr))
            Resources("CompareResources")
            Dim tip As String = Nothing
            Look(Row("Items(0)", "Text"), fr, tip)
            Assert.DoesNotContain("Obst", tip)
        End Sub
    End Class
End Class
