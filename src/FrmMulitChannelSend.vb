''' <summary>
''' Code half of the send form; declares no members here.
''' </summary>
Public Class FrmMulitChannelSend

End Class
