Imports App.Resources

Partial Public Class FrmMain
    Inherits Form

#Region "--Whatsapp--"

    ''' <summary>
    ''' Because this is an Async Sub, callers cannot await it, and the rows are added after the
    ''' awaited fetch returns.
    ''' </summary>
    Private Async Sub LoadContacts()
        If Not Core.AppServices.Forms.GetWhatsAppAPI().IsWAPILoggedIn() Then
            MsgBox(Core.Localization.TranslateText(StringTable.GetString2163()), MsgBoxStyle.Information, Application.ProductName)
            Exit Sub
        End If

        GroupImport = False

        Dim mList = Await Core.AppServices.Forms.GetWhatsAppAPI().GetAllContact()
        If Not IsNothing(mList) Then
            ' And, not AndAlso, is used, so both flags are evaluated; only user entries that are
            ' not the signed-in account are kept.
            For Each item In mList.Where(Function(x) x.isUser = True And x.isMe = False)
                Dim m As ListViewItem = New ListViewItem
                ' Tag holds the full serialized id, while the second column shows only its user
                ' part.
                m.Tag = item.id._serialized
                m.Text = item.formattedName
                m.SubItems.Add(item.id.user)
                ' Ten identical status cells follow the number; a new ListView column needs
                ' another Add here and in the group import.
                m.SubItems.Add(StringTable.GetString55())
                m.SubItems.Add(StringTable.GetString55())
                m.SubItems.Add(StringTable.GetString55())
                m.SubItems.Add(StringTable.GetString55())
                m.SubItems.Add(StringTable.GetString55())
                m.SubItems.Add(StringTable.GetString55())
                m.SubItems.Add(StringTable.GetString55())
                m.SubItems.Add(StringTable.GetString55())
                m.SubItems.Add(StringTable.GetString55())
                m.SubItems.Add(StringTable.GetString55())
                ListNumbers.Items.Add(m)
            Next
        End If
        Statistics()
    End Sub

    Private Async Sub btWAGroupImport_Click(sender As Object, e As EventArgs)
        If Not Core.AppServices.Forms.GetWhatsAppAPI().IsWAPILoggedIn() Then
            MsgBox(Core.Localization.TranslateText(StringTable.GetString2163()), MsgBoxStyle.Information, Application.ProductName)
            Exit Sub
        End If

        GroupImport = False

        Dim mList = Await Core.AppServices.Forms.GetWhatsAppAPI().GetAllGroups()

        For Each item In mList
            Dim m As ListViewItem = New ListViewItem
            ' The group id string fills both Tag and the second column.
            m.Tag = item.id
            m.Text = item.name
            m.SubItems.Add(item.id)
            m.SubItems.Add(StringTable.GetString55())
            m.SubItems.Add(StringTable.GetString55())
            m.SubItems.Add(StringTable.GetString55())
            m.SubItems.Add(StringTable.GetString55())
            m.SubItems.Add(StringTable.GetString55())
            m.SubItems.Add(StringTable.GetString55())
            m.SubItems.Add(StringTable.GetString55())
            m.SubItems.Add(StringTable.GetString55())
            m.SubItems.Add(StringTable.GetString55())
            m.SubItems.Add(StringTable.GetString55())
            ListNumbers.Items.Add(m)
        Next
        ' Counts are refreshed once, after every row is added.
        Statistics()

    End Sub

#End Region

End Class
