Namespace Passwordstate.PasswordResetPortal

    ''' <summary>The Active Directory domains whose users reset their passwords through the portal.</summary>
    Public Class ActiveDirectory

        ''' <summary>Every domain when filter is "", else those whose NetBIOS name is filter; by NetBIOS name.</summary>
        Public Shared Function QueryADDomains(filter As String) As DataTable
            Return Database.Query("SELECT ADDomainID, ADDomainNetBIOS, FQDN, ADDomainLDAP, PAReadUserID FROM ADDomains " &
                                  "WHERE @p0 = '' OR ADDomainNetBIOS = @p0 ORDER BY ADDomainNetBIOS", filter)
        End Function

        Public Shared Sub DeleteADDomain(adDomainID As Integer)
            Database.Query("DELETE FROM ADDomains WHERE ADDomainID = @p0", adDomainID)
        End Sub

    End Class

End Namespace
