' Gives the form a WithEvents listener field whose events its methods can handle.
Partial Public Class formBase
    Inherits System.Windows.Forms.Form

#Region "Events"
#Region "Riempi Settaggi costruzione telegrammi"


    ''' <summary>
    ''' Starts as Nothing, so Handles methods fire only once an instance is assigned.
    ''' </summary>
    Dim WithEvents myListenUDP As clsUDPListener


#End Region

#End Region

End Class
