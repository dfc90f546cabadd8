''' <summary>
''' A contact's WhatsApp id: the same parts as a group participant's (_serialized, server, user).
''' </summary>
Public Class Id
    Inherits GroupParticipant
End Class
