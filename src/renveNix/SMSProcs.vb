''' <summary>
''' Turns a carrier's display name into the mail domain of its email-to-text gateway, most of them
''' beginning with "@". The whole name is matched in a single If chain, and a name that matches no
''' branch leaves the result as String.Empty.
''' </summary>
Public Class SMSProcs

#Region " Methods " '**********************************************************************************************************************

    ''' <summary>
    ''' The carrier text must match a branch's spelling and spacing exactly, so "AT &amp; T" written
    ''' with spaces falls through to the empty default.
    ''' </summary>
    Public Function GetSuffix(ByVal carrier As String) As String

        ' This default is returned for any carrier that is not listed below.
        Dim suffix As String = String.Empty

        ' Branches are tested in order and the first equal name wins, so a new carrier needs its
        ' own ElseIf with the exact display text that callers pass in.
        If carrier = "Aliant" Then
            suffix = "@chat.wirefree.ca"
        ElseIf carrier = "Alltel" Then
            suffix = "@message.alltel.com"
        ElseIf carrier = "Ameritech" Then
            suffix = "@paging.acswireless.com"
        ElseIf carrier = "AT&T" Then
            suffix = "@txt.att.net"
        ElseIf carrier = "Bell Mobility Canada" Then
            suffix = "@txt.bellmobility.ca"
        ElseIf carrier = "Bellsouth" Then
            suffix = "@bellsouth.cl"
        ElseIf carrier = "Bellsouth Mobility" Then
            suffix = "@blsdcs.net"
        ElseIf carrier = "Cellular South" Then
            suffix = "@csouth1.com"
        ElseIf carrier = "CellularOne (Dobson)" Then
            suffix = "@mobile.celloneusa.com"
        ElseIf carrier = "CellularOne West" Then
            suffix = "@mycellone.com"
        ElseIf carrier = "Cincinnati Bell" Then
            suffix = "@gocbw.com"
        ElseIf carrier = "Manitoba Telecom Systems" Then
            suffix = "@text.mtsmobility.com"
        ElseIf carrier = "Metro PCS" Then
            suffix = "@mymetropcs.com"
        ElseIf carrier = "MobileOne" Then
            suffix = "@m1.com.sg"
        ElseIf carrier = "Nextel" Then
            suffix = "@messaging.nextel.com"
        ElseIf carrier = "Pagenet" Then
            suffix = "@pagenet.net"
        ElseIf carrier = "PSC Wireless" Then
            suffix = ".pscel.com"
        ElseIf carrier = "Qualcomm" Then
            suffix = "@pager.qualcomm.com"
        ElseIf carrier = "Qwest" Then
            suffix = "@qwestmp.com"
        ElseIf carrier = "Sprint PCS" Then
            suffix = "@messaging.sprintpcs.com"
        ElseIf carrier = "T-Mobile UK" Then
            suffix = "@t-mobile.uk.net"
        ElseIf carrier = "T-Mobile USA" Then
            suffix = "@tmomail.net"
        ElseIf carrier = "US Cellular" Then
            suffix = "@email.uscc.net"
        ElseIf carrier = "Verizon Wireless" Then
            suffix = ""
        ElseIf carrier = "Virgin Mobile Canada" Then
            suffix = "@vtext.com"
        End If

        Return suffix

    End Function

#End Region '******************************************************************************************************************************

End Class
