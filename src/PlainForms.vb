' Windows that the program opens by name only (Show, ShowDialog, Icon): each is a plain window
' with its title.

Public Class Poster
    Inherits Form

    Public Sub New()
        Text = "Poster"
    End Sub
End Class

Public Class FrmGroupContacts
    Inherits Form

    Public Sub New()
        Text = "Group Contacts"
    End Sub
End Class

Public Class FrmNumberFilter
    Inherits Form

    Public Sub New()
        Text = "Number Filter"
    End Sub
End Class

Public Class FrmScheduler
    Inherits Form

    Public Sub New()
        Text = "Scheduler"
    End Sub
End Class

Public Class FrmReports
    Inherits Form

    Public Sub New()
        Text = "Reports"
    End Sub
End Class

Public Class FrmSettings
    Inherits Form

    Public Sub New()
        Text = "Settings"
    End Sub
End Class

Public Class frmWhatsNew
    Inherits Form

    Public Sub New()
        Text = "What's New"
    End Sub
End Class

Public Class FrmAccount
    Inherits Form

    Public Sub New()
        Text = "Account"
    End Sub
End Class

Public Class FrmCampaignFiles
    Inherits Form

    Public Sub New()
        Text = "Campaign Files"
    End Sub
End Class

Public Class FrmLead
    Inherits Form

    Public Sub New()
        Text = "Lead"
    End Sub
End Class

Public Class FrmManageNumbers
    Inherits Form

    Public Sub New()
        Text = "Manage Numbers"
    End Sub
End Class

Public Class FrmMessageCampaign
    Inherits Form

    Public Sub New()
        Text = "Message Campaign"
    End Sub
End Class

Public Class FrmMultiPortal
    Inherits Form

    Public Sub New()
        Text = "Multi Portal"
    End Sub
End Class

Public Class FrmSendMessage
    Inherits Form

    Public Sub New()
        Text = "Send Message"
    End Sub
End Class

Public Class FrmTemplate
    Inherits Form

    Public Sub New()
        Text = "Template"
    End Sub
End Class

Public Class FrmTemplateDownload
    Inherits Form

    Public Sub New()
        Text = "Template Download"
    End Sub
End Class

Public Class Frm_Download_status
    Inherits Form

    Public Sub New()
        Text = "Download Status"
    End Sub
End Class

Public Class Frm_Downloads
    Inherits Form

    Public Sub New()
        Text = "Downloads"
    End Sub
End Class

Public Class fmCustuonButtons
    Inherits Form

    Public Sub New()
        Text = "Custom Buttons"
    End Sub
End Class

Public Class newTimer
    Inherits Form

    Public Sub New()
        Text = "Timer"
    End Sub
End Class
