Imports System.IO
Imports Core
''' <summary>
''' Shows the saved campaigns held in FrmMain.CampaignList and lets the user view, edit,
''' delete, rename, import or export each campaign's contacts. A click on a campaign name loads that
''' campaign's CampaignData into importResults, and FetchData renders it into listNumbers as
''' twelve-column rows. The edit buttons change only those rows until Save writes them back into the
''' campaign and calls FrmMain.saveCampaign. The import buttons replace FrmMain's own list
''' with clones of these rows and close the window. Grid row indexes are used directly as
''' CampaignList indexes, so the grid must always be filled in list order by LoadData.
''' </summary>
Public Class FrmCampaign
    Public currentFileName As String
    Public msgData As String
    Public deletejson As String
    ''' <summary>
    ''' Contacts of the campaign last opened from the grid. FetchData reads it and Save rebuilds the
    ''' view from it.
    ''' </summary>
    Public importResults As New List(Of WhatsAppContact)
    Public index As Integer = 0
    ''' <summary>
    ''' Read by the export and cleared after each written file. Nothing in this class sets it to
    ''' True, and both export branches write the same rows.
    ''' </summary>
    Public campaignGroupsSave As Boolean = False
    Public renameFromCampaign As Boolean = False
    ''' <summary>
    ''' Headers and buttons are translated first, then the grid is filled. ClearSelection leaves no
    ''' campaign looking chosen while listNumbers is still empty.
    ''' </summary>
    Private Sub FrmCampaign_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeColors.ApplyTheme(Me)
        Me.chName.Text = Localization.TranslateText("List of Contacts")
        Me.chNumber.Text = Localization.TranslateText("IDs")
        Me.chVar1.Text = Localization.TranslateText("Last Name")
        Me.chVar2.Text = Localization.TranslateText("Email")
        Me.chVar3.Text = Localization.TranslateText("Group Name")
        Me.chVar4.Text = Localization.TranslateText("Description")
        Me.chVar5.Text = Localization.TranslateText("Comments")
        Me.chVar6.Text = Localization.TranslateText("Address")
        Me.chVar7.Text = Localization.TranslateText("City")
        Me.chVar8.Text = Localization.TranslateText("State")
        Me.chVar9.Text = Localization.TranslateText("Country")
        Me.chVar10.Text = Localization.TranslateText("Zip Code")
        Me.btnDeselectAll.Text = Localization.TranslateText("Deselect All")
        Me.btnClear.Text = Localization.TranslateText("Clear")
        Me.btnDelete.Text = Localization.TranslateText("Remove")
        Me.btnExport.Text = Localization.TranslateText("Export")
        Me.btnManualImport.Text = Localization.TranslateText("Manual Import")
        Me.btnSave.Text = Localization.TranslateText("Save to selected")
        Me.btnImportSelected.Text = Localization.TranslateText("Import selected")
        Me.btnSelectAll.Text = Localization.TranslateText("Select All")
        Me.btnImport.Text = Localization.TranslateText("Import All")
        Me.Text = Localization.TranslateText("Name")
        LoadData()
        Me.gvCampaign.ClearSelection()
    End Sub
    Function LoadData()
        ' Adds one grid row per campaign in list order, so grid row N names CampaignList(N).
        ' Delete and Save depend on that match.
        For Each camp As ClsCampaign In My.Forms.FrmMain.CampaignList
            Me.gvCampaign.Rows.Add(camp.CampaignName)
        Next
    End Function
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Try
            ' The main list is emptied first, so Import All replaces its contents rather than
            ' adding to them.
            My.Forms.FrmMain.listNumbers.Items.Clear()
            For Each lvi As ListViewItem In Me.listNumbers.Items
                ' Clones are added because a ListViewItem can belong to only one ListView. Adding
                ' the original item, still owned here, would throw.
                My.Forms.FrmMain.listNumbers.Items.Add(lvi.Clone)
            Next
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub gvCampaign_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvCampaign.CellContentClick
        Console.WriteLine("Delete Row Pressed !")
        Try
            If Me.gvCampaign.Rows.Count > 0 Then
                Console.WriteLine("Over-0")
                Console.WriteLine(Me.gvCampaign.CurrentCell.RowIndex)
                Console.WriteLine(Me.gvCampaign.CurrentCell.ColumnIndex)
                ' The column of the current cell picks the action: 0 opens the campaign, 1 deletes
                ' it, 2 renames it. The current cell is read rather than e.
                If Me.gvCampaign.CurrentCell.ColumnIndex = 0 Then
                    ' Any unsaved edits in listNumbers are discarded. The view is cleared and
                    ' redrawn from the chosen campaign.
                    importResults = My.Forms.FrmMain.CampaignList(Me.gvCampaign.CurrentCell.RowIndex).CampaignData
                    Me.listNumbers.Items.Clear()
                    FetchData()
                ElseIf Me.gvCampaign.CurrentCell.ColumnIndex = 1 Then
                    If (MsgBox(Localization.TranslateText("Are you sure you want to delete this campaign"), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Application.ProductName) = MsgBoxResult.Yes) Then
                        ' The campaign is removed and saved only on Yes. On either answer the grid
                        ' is rebuilt from CampaignList so row indexes match again, and the contact
                        ' view is emptied.
                        My.Forms.FrmMain.CampaignList.RemoveAt(Me.gvCampaign.CurrentCell.RowIndex)
                        My.Forms.FrmMain.saveCampaign()
                    End If
                    Me.gvCampaign.Rows.Clear()
                    LoadData()
                    Me.listNumbers.Items.Clear()
                ElseIf Me.gvCampaign.CurrentCell.ColumnIndex = 2 Then
                    ' The flag is raised just before RenameCampaign opens.
                    renameFromCampaign = True
                    My.Forms.RenameCampaign.Show()
                End If
            ElseIf Me.gvCampaign.Rows.Count = 0 Or Me.gvCampaign.Rows.Count < 0 Then
                Me.listNumbers.Items.Clear()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Function FetchData()
        Try
            ' Each contact becomes one row: the ID goes in Tag, the name in the item text, then
            ' number and Var1 to Var10 as subitems 1 to 11. Save and Export index those subitems
            ' by the same positions.
            For Each csd As WhatsAppContact In importResults
                Dim newLV As New ListViewItem
                newLV.Tag = csd.WhatsAppID
                newLV.Text = csd.WhatsAppName
                newLV.SubItems.Add(csd.WhatsAppNumber)
                newLV.SubItems.Add(csd.Var1)
                newLV.SubItems.Add(csd.Var2)
                newLV.SubItems.Add(csd.Var3)
                newLV.SubItems.Add(csd.Var4)
                newLV.SubItems.Add(csd.Var5)
                newLV.SubItems.Add(csd.Var6)
                newLV.SubItems.Add(csd.Var7)
                newLV.SubItems.Add(csd.Var8)
                newLV.SubItems.Add(csd.Var9)
                newLV.SubItems.Add(csd.Var10)
                Me.listNumbers.Items.Add(newLV)
            Next
        Catch ex As Exception
        End Try
    End Function
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' The target campaign is the one under the grid's current cell; with no current cell
            ' this throws before anything is changed. importResults is emptied before the rows are
            ' read back only when it is that campaign's own list, so the FetchData call below
            ' redraws only what importResults holds afterwards, and a campaign opened here keeps
            ' its contacts when they are saved to another one.
            If importResults Is My.Forms.FrmMain.CampaignList(Me.gvCampaign.CurrentCell.RowIndex).CampaignData Then importResults.Clear()
            For Each lvt In Me.listNumbers.Items
                Dim campaignContacts = My.Forms.FrmMain.CampaignList(Me.gvCampaign.CurrentCell.RowIndex).CampaignData
                Dim newContact As New WhatsAppContact
                newContact.WhatsAppID = lvt.Tag
                ' SubItems(0) is the item's own text, which is the name.
                newContact.WhatsAppName = lvt.SubItems(0).Text
                newContact.WhatsAppNumber = lvt.SubItems(1).Text
                newContact.Var1 = lvt.SubItems(2).Text
                newContact.Var2 = lvt.SubItems(3).Text
                newContact.Var3 = lvt.SubItems(4).Text
                newContact.Var4 = lvt.SubItems(5).Text
                newContact.Var5 = lvt.SubItems(6).Text
                newContact.Var6 = lvt.SubItems(7).Text
                newContact.Var7 = lvt.SubItems(8).Text
                newContact.Var8 = lvt.SubItems(9).Text
                newContact.Var9 = lvt.SubItems(10).Text
                ' Every row needs all twelve subitems. A shorter row throws here, nothing is
                ' written to the file, and the error is shown.
                newContact.Var10 = lvt.SubItems(11).Text
                ' Each row is appended to the campaign's existing CampaignData. The whole campaign
                ' list is then persisted once, after the loop.
                campaignContacts.Add(newContact)
            Next
            My.Forms.FrmMain.saveCampaign()
            Me.listNumbers.Items.Clear()
            FetchData()
            MessageBox.Show(Localization.TranslateText("Saved to") + " " + My.Forms.FrmMain.CampaignList(Me.gvCampaign.CurrentCell.RowIndex).CampaignName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application.ProductName)
        End Try
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Try
            For Each lvi As ListViewItem In Me.listNumbers.Items
                lvi.Checked = True
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnDeselectAll_Click(sender As Object, e As EventArgs) Handles btnDeselectAll.Click
        Try
            For Each lvi As ListViewItem In Me.listNumbers.Items
                lvi.Checked = False
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        Try
            Me.listNumbers.Items.Clear()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Removes checked rows from the view only. The campaign's stored contacts change only when
    ''' Save is pressed.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            For Each lvt As ListViewItem In Me.listNumbers.Items.Cast(Of ListViewItem).ToList()
                If lvt.Checked = True Then
                    lvt.Remove()
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Bound to the context menu and its Delete shortcut. It removes the highlighted rows, not the
    ''' checked ones.
    ''' </summary>
    Private Sub CmDelete_Click(sender As Object, e As EventArgs) Handles cmDelete.Click
        Try
            For Each item In Me.listNumbers.SelectedItems
                Me.listNumbers.Items.Remove(item)
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnImportSelected_Click(sender As Object, e As EventArgs) Handles btnImportSelected.Click
        Try
            ' The main list is replaced only when something is checked. Otherwise the window stays
            ' open and FrmMain keeps its list.
            If Me.listNumbers.CheckedItems.Count > 0 Then
                My.Forms.FrmMain.listNumbers.Items.Clear()
                For Each lvt As ListViewItem In Me.listNumbers.Items
                    If lvt.Checked = True Then
                        ' Checked rows are cloned for the same single-owner reason as in Import
                        ' All.
                        My.Forms.FrmMain.listNumbers.Items.Add(lvt.Clone())
                    End If
                Next
                Me.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' The dialog opens only when the view has rows. Yet only checked rows are written, so with
        ' nothing checked the chosen file ends up empty.
        If Me.listNumbers.Items.Count > 0 Then
            saveFileDialog1.Filter = "csv|*.csv"
            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim str As String
                Dim lvt As ListViewItem

                str = ""
                If campaignGroupsSave = True Then
                    For Each lvt In Me.listNumbers.CheckedItems
                        ' Each checked row becomes one line: name, number and the ten variables,
                        ' joined with commas and ended by CRLF. For example, a row Ann, 123 with
                        ' empty variables gives "Ann,123" followed by ten commas. A field with a
                        ' comma, quote or line break is quoted (CsvField).
                        str = str & CsvField(lvt.Text) & "," & CsvField(lvt.SubItems(1).Text) & "," & CsvField(lvt.SubItems(2).Text) & "," & CsvField(lvt.SubItems(3).Text) & "," & CsvField(lvt.SubItems(4).Text) & "," & CsvField(lvt.SubItems(5).Text) & "," & CsvField(lvt.SubItems(6).Text) & "," & CsvField(lvt.SubItems(7).Text) & "," & CsvField(lvt.SubItems(8).Text) & "," & CsvField(lvt.SubItems(9).Text) & "," & CsvField(lvt.SubItems(10).Text) & "," & CsvField(lvt.SubItems(11).Text) & vbCrLf
                    Next
                Else
                    For Each lvt In Me.listNumbers.CheckedItems
                        str = str & CsvField(lvt.Text) & "," & CsvField(lvt.SubItems(1).Text) & "," & CsvField(lvt.SubItems(2).Text) & "," & CsvField(lvt.SubItems(3).Text) & "," & CsvField(lvt.SubItems(4).Text) & "," & CsvField(lvt.SubItems(5).Text) & "," & CsvField(lvt.SubItems(6).Text) & "," & CsvField(lvt.SubItems(7).Text) & "," & CsvField(lvt.SubItems(8).Text) & "," & CsvField(lvt.SubItems(9).Text) & "," & CsvField(lvt.SubItems(10).Text) & "," & CsvField(lvt.SubItems(11).Text) & vbCrLf
                    Next
                End If

                ' The StreamWriter creates or overwrites the chosen file. There is no Try here, so
                ' a write error reaches the caller.
                Dim sw As New StreamWriter(saveFileDialog1.FileName)
                sw.Write(str)
                sw.Close()
                sw.Dispose()
                campaignGroupsSave = False
            End If

        End If
    End Sub

    ''' <summary>One CSV field: quoted, with its quotes doubled, when it holds a comma, a quote or a line break.</summary>
    Private Shared Function CsvField(text As String) As String
        If text.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return text
        Return """" & text.Replace("""", """""") & """"
    End Function

    Private Sub BtnManualImport_Click(sender As Object, e As EventArgs) Handles btnManualImport.Click
        Try
            Dim manualIm As New ManualImport()
            ' Contacts are added only when the dialog returns OK.
            If manualIm.Showdialog() = DialogResult.OK Then
                For Each newcon In manualIm.Contacts
                    Dim newLV As New ListViewItem
                    newLV.Tag = newcon.WhatsAppID
                    newLV.Text = newcon.WhatsAppName
                    newLV.SubItems.Add(newcon.WhatsAppNumber)
                    ' Ten empty subitems pad each manual contact to the same twelve columns
                    ' FetchData builds. Save and Export can then read indexes up to 11 without
                    ' error.
                    newLV.SubItems.Add("")
                    newLV.SubItems.Add("")
                    newLV.SubItems.Add("")
                    newLV.SubItems.Add("")
                    newLV.SubItems.Add("")
                    newLV.SubItems.Add("")
                    newLV.SubItems.Add("")
                    newLV.SubItems.Add("")
                    newLV.SubItems.Add("")
                    newLV.SubItems.Add("")
                    Me.listNumbers.Items.Add(newLV)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
