''' <summary>
''' Drives the main form through its named controls without ever showing it. Each control is found
''' by name anywhere in the form's nested containers, and clicks are raised through the protected
''' OnClick method. Every test that builds a form first creates a fresh random temporary folder
''' holding Backgrounds/Default and Backgrounds/Custom. It then points the appdata variable and the
''' current directory there, and only after that constructs the form. The last test instead starts
''' the built program as a separate mono process with its own environment and polls the file system
''' for the effect of its command-line argument.
''' </summary>
Public Class MainFormTests

    Private Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' CreateDirectory also makes any missing parents, so each call builds both nested levels
        ' at once.
        Directory.CreateDirectory(Path.Combine(folder, "Backgrounds", "Default"))
        Directory.CreateDirectory(Path.Combine(folder, "Backgrounds", "Custom"))
        Return folder
    End Function

    ' Builds the form in a working folder with two default backgrounds and appdata beside them.
    Private Shared Function NewForm() As DeskMorph.MainForm
        Dim folder = NewFolder()
        ' The two empty files are the default backgrounds that later tests expect to see listed
        ' and referenced by name.
        File.WriteAllText(Path.Combine(folder, "Backgrounds", "Default", "Beach.png"), "")
        File.WriteAllText(Path.Combine(folder, "Backgrounds", "Default", "Hills.jpg"), "")
        Directory.CreateDirectory(Path.Combine(folder, "Microsoft", "Internet Explorer"))
        ' Both are set before New, so whatever the constructor reads from the environment or from
        ' relative paths already points at this folder.
        Environment.SetEnvironmentVariable("appdata", folder)
        Environment.CurrentDirectory = folder
        Return New DeskMorph.MainForm()
    End Function

    Private Shared Function Find(ByVal form As Form, ByVal name As String) As Object
        ' Single throws unless exactly one control of that name exists in the whole tree.
        ' Returning Object lets callers late-bind members such as SelectedIndex or Checked.
        Return form.Controls.Find(name, True).Single()
    End Function

    Private Shared Sub Click(ByVal button As Control)
        ' OnClick is protected, so reflection invokes it to raise Click with empty arguments on
        ' any control type.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance). _
            Invoke(button, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ChoosingDefaultBackgroundsListsTheirFiles()
        Using form = NewForm()
            Find(form, "cboDesktop").SelectedIndex = 0
            Dim backgrounds As ComboBox = Find(form, "cboCustom")
            ' Sorting the item names keeps the assertion independent of the order the files come
            ' back in.
            Assert.Equal(New String() {"Beach.png", "Hills.jpg"}, backgrounds.Items.Cast(Of String)().OrderBy(Function(n) n))
            Assert.True(backgrounds.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyDesktopWritesAPagePerScreenAndReplacesItNextTime()
        Using form = NewForm()
            Find(form, "chkAutoClose").Checked = False
            Dim desktopFile = Path.Combine(Environment.CurrentDirectory, "Microsoft", "Internet Explorer", "Desktop.htt")
            Click(Find(form, "btnApplyDesktop"))
            ' With no desktop chosen, Apply must leave Desktop.htt absent.
            Assert.False(File.Exists(desktopFile))

            Find(form, "cboDesktop").SelectedIndex = 0
            Find(form, "cboCustom").Text = "Hills.jpg"
            Find(form, "txtQuote").Text = "Carpe diem"
            Find(form, "chkExtendedDesktop").Checked = True
            Click(Find(form, "btnApplyDesktop"))
            ' Splitting on the closing tag and dropping empty entries gives one entry per page
            ' when the file ends right after its last tag.
            Dim readPages = Function() File.ReadAllText(desktopFile).Split(New String() {"</html>"}, StringSplitOptions.RemoveEmptyEntries)
            Dim pages = readPages()
            Assert.Equal(Screen.AllScreens.Length, pages.Length)
            For x = 0 To pages.Length - 1
                Dim bounds = Screen.AllScreens(x).Bounds
                Assert.Contains("Carpe diem<img src=""", pages(x))
                ' The expected height is the screen height less 50, so a 1920 by 1080 screen
                ' expects width 1920 and height 1030.
                Assert.Contains("\Backgrounds\Default\Hills.jpg"" width=""" & bounds.Width & """ height=""" & bounds.Height - 50 & """", pages(x))
                Assert.Contains("</img><br /></center>", pages(x))
            Next

            Find(form, "txtQuote").Text = ""
            Find(form, "chkExtendedDesktop").Checked = False
            ' Without the shell's Show Desktop command Apply still writes the page.
            Dim showDesktop = "/Documents and Settings/Default User/Application Data/Microsoft/Internet Explorer/Quick Launch/Show Desktop.scf"
            File.Move(showDesktop, showDesktop & ".away")
            Try
                Click(Find(form, "btnApplyDesktop"))
            Finally
                ' The file is moved back in Finally, so a failing click cannot leave it renamed.
                File.Move(showDesktop & ".away", showDesktop)
            End Try
            ' The second Apply must replace the file, not append to it, so the count stays one
            ' page per screen and the quote and break are gone.
            Assert.Equal(Screen.AllScreens.Length, readPages().Length)
            Dim code = File.ReadAllText(desktopFile)
            Assert.DoesNotContain("Carpe diem", code)
            Assert.DoesNotContain("<br />", code)
        End Using
    End Sub

    <Fact>
    Public Sub ShowExtrasShowsTheGroupInsideTheForm()
        Using form = NewForm()
            ' The form is not shown (that would run MeShown with the test host's arguments), so the
            ' group's own visibility is read from its VisibleChanged.
            Dim extras As Control = Find(form, "grpExtras")
            Dim shown = False
            AddHandler extras.VisibleChanged, Sub() shown = True
            Click(Find(form, "btnExtras"))
            Assert.True(shown)
            Assert.True(form.ClientSize.Height >= extras.Bottom)
        End Using
    End Sub

    <Fact>
    Public Sub AnImageOnTheCommandLineIsCopiedIntoCustomBackgrounds()
        Dim folder = NewFolder()
        Dim built = AppDomain.CurrentDomain.BaseDirectory
        For Each name In New String() {"DeskMorph.exe", "Stubs.dll"}
            File.Copy(Path.Combine(built, name), Path.Combine(folder, name))
        Next
        Dim image = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".png")
        File.WriteAllText(image, "image")
        Dim start As New ProcessStartInfo("mono", "DeskMorph.exe """ & image & """") With {.WorkingDirectory = folder, .UseShellExecute = False}
        start.EnvironmentVariables("appdata") = folder
        ' With MONO_IOMAP set to all, mono matches paths without regard to case and accepts
        ' backslash separators.
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        ' An earlier copy of the same name is replaced.
        Dim copied = Path.Combine(folder, "Backgrounds", "Custom", Path.GetFileName(image))
        File.WriteAllText(copied, "earlier")
        Using program = Process.Start(start)
            Try
                Dim waited = Stopwatch.StartNew()
                ' Polls every 200 ms until the copy holds the new contents, 60 seconds pass, or
                ' the process exits. The assertion below then decides the result.
                While File.ReadAllText(copied) <> "image" AndAlso waited.Elapsed.TotalSeconds < 60 AndAlso Not program.HasExited
                    Threading.Thread.Sleep(200)
                End While
                Assert.Equal("image", File.ReadAllText(copied))
            Finally
                ' The process is killed only if it is still running, so no copy of the program
                ' outlives the test.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

End Class
