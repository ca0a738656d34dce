' Builds an HTML page that shows the chosen background image once per attached screen, optionally
' with a quote, and writes it to Desktop.htt under the user's AppData folder. Picking a category
' in cboDesktop fills TypeWords and lists that folder's files in cboCustom. Apply then has
' GenerateCode fill the shared Code field, FlushBuffer write it to disk, and the shell get a
' change notification. A file passed on the command line is copied into Backgrounds\Custom when
' the form is shown.
Imports Styler
Imports System.Runtime.InteropServices

Public Class MainForm

    ''' <summary>
    ''' Each bracketed placeholder is swapped out once per screen, so every screen gets its own copy
    ''' of this whole page.
    ''' </summary>
    Dim CodeTemplate As String = "<html><body bgcolor=black link=orange vlink=yellow><font color=lime><center>[quote]<img src=""[image]"" width=""[screenx]"" height=""[screeny]"" style=""position:relative;display:inline;""></img>[optional]</center></body></font></html>"
    ''' <summary>
    ''' GenerateCode fills this and FlushBuffer writes it, so GenerateCode must run first.
    ''' </summary>
    Dim Code As String = ""
    ''' <summary>
    ''' Remains Nothing until a category is picked, and ApplyDesktop returns early in that case.
    ''' </summary>
    Dim TypeWords() As String
    Dim DesktopFile = My.Application.GetEnvironmentVariable("appdata") & _
    "\Microsoft\Internet Explorer\Desktop.htt"
    Dim DisplayCfg As Screen = My.Computer.Screen

    ''' <summary>
    ''' Windows shell API imported by P/Invoke; the two item pointers are passed as zero below.
    ''' </summary>
    Private Declare Sub SHChangeNotify Lib "Shell32.dll" ( _
     ByVal wEventID As Integer, _
     ByVal uFlags As Integer, _
     ByVal dwItem1 As IntPtr, _
     ByVal dwItem2 As IntPtr _
    )

    Public Sub New()
        InitializeComponent()
    End Sub

Private Sub ApplyDesktop(ByVal sender As ComponentFactory.Krypton.Toolkit.KryptonButton, ByVal e As System.EventArgs) Handles btnApplyDesktop.Click
    If TypeWords Is Nothing Then Exit Sub
    ' The flag is true only when the quote box holds text.
    GenerateCode((txtQuote.Text <> "") And (txtQuote.Text <> Nothing))
    FlushBuffer()
    Try
        Process.Start("C:\Documents and Settings\Default User\Application Data\Microsoft\Internet Explorer\Quick Launch\Show Desktop.scf")
    Catch ex As System.ComponentModel.Win32Exception
    End Try
    ' Sent after the file is written so the shell re-reads the new desktop page; flags and both
    ' items are zero.
    SHChangeNotify(&H8000000, 0, 0, 0)
    Me.Focus()
    ' Exits only after the file is written and the notification sent.
    If chkAutoClose.Checked = True Then Application.Exit()
End Sub

Private Sub Extras(ByVal sender As ComponentFactory.Krypton.Toolkit.KryptonButton, ByVal e As System.EventArgs) Handles btnExtras.Click
    Me.Controls("grpExtras").Visible = True
    ' Growing to the maximum height makes room for the extras group that was just made visible.
    Me.Height = Me.MaximumSize.Height
End Sub

Private Sub ListBackgrounds(ByVal sender As ComponentFactory.Krypton.Toolkit.KryptonComboBox, ByVal e As System.EventArgs) Handles cboDesktop.SelectedIndexChanged
    If sender.SelectedIndex >= 0 Then
        cboCustom.Items.Clear()
        ' The folder is the first word of the chosen item, e.g. "Custom Backgrounds" gives
        ' Backgrounds\Custom. Apply does nothing until an item is chosen.
        TypeWords = cboDesktop.SelectedItem.ToString.Split(" ")
        For Each foundFile As String In My.Computer.FileSystem.GetFiles( _
        "Backgrounds\" & TypeWords(0))
            cboCustom.Items.Add(My.Computer.FileSystem.GetName(foundFile))
        Next
        cboCustom.Enabled = True
    End If
End Sub

Private Sub MeShown(ByVal sender As ComponentFactory.Krypton.Toolkit.KryptonForm, ByVal e As System.EventArgs) Handles Me.Shown
    If My.Application.CommandLineArgs.Count <> 0 Then
        ' The overwrite flag is True, so an existing file of the same name is replaced; the
        ' relative target resolves against the current directory.
        My.Computer.FileSystem.CopyFile(My.Application.CommandLineArgs.Item(0), "Backgrounds\Custom\" & _
        My.Computer.FileSystem.GetName(My.Application.CommandLineArgs.Item(0)), True)
    End If
End Sub

Private Sub FlushBuffer()
    ' Deleting first and then writing with append False leaves only the newly generated page in
    ' the file.
    If My.Computer.FileSystem.FileExists(DesktopFile) Then
        My.Computer.FileSystem.DeleteFile(DesktopFile)
    End If
    My.Computer.FileSystem.WriteAllText(DesktopFile, Code, False)
End Sub

Private Sub GenerateCode(ByVal withquote As Boolean)
    Code = ""
    If withquote Then
        ' Loops over every screen, so with two screens Code holds two full html documents joined
        ' end to end.
        For x = 0 To Screen.AllScreens.Length - 1 Step 1
            If chkExtendedDesktop.Checked Then
                Code += CodeTemplate.Replace("[quote]", txtQuote.Text). _
                Replace("[image]", CurDir() & "\Backgrounds\" & TypeWords(0) & "\" & _
                                        cboCustom.Text). _
                Replace("[screenx]", Screen.AllScreens(x).Bounds.Width.ToString). _
                Replace("[screeny]", Screen.AllScreens(x).Bounds.Height - 50). _
                Replace("[optional]", "<br />")
            Else
                Code += CodeTemplate.Replace("[quote]", txtQuote.Text). _
                Replace("[image]", CurDir() & "\Backgrounds\" & TypeWords(0) & "\" & _
                                        cboCustom.Text). _
                Replace("[screenx]", Screen.AllScreens(x).Bounds.Width.ToString). _
                Replace("[screeny]", Screen.AllScreens(x).Bounds.Height - 50). _
                Replace("[optional]", "")
            End If
        Next
    ElseIf Not withquote Then
        For x = 0 To Screen.AllScreens.Length - 1 Step 1
            If chkExtendedDesktop.Checked Then
                Code += CodeTemplate.Replace("[quote]", txtQuote.Text). _
                Replace("[image]", CurDir() & "\Backgrounds\" & TypeWords(0) & "\" & _
                                        cboCustom.Text). _
                Replace("[screenx]", Screen.AllScreens(x).Bounds.Width.ToString). _
                Replace("[screeny]", Screen.AllScreens(x).Bounds.Height - 50). _
                Replace("[optional]", "<br />")
            Else
                ' Same as above, except nothing follows the image.
                Code += CodeTemplate.Replace("[quote]", txtQuote.Text). _
                Replace("[image]", CurDir() & "\Backgrounds\" & TypeWords(0) & "\" & _
                                        cboCustom.Text). _
                Replace("[screenx]", Screen.AllScreens(x).Bounds.Width.ToString). _
                Replace("[screeny]", Screen.AllScreens(x).Bounds.Height - 50). _
                Replace("[optional]", "")
            End If
        Next
    End If
End Sub

End Class
