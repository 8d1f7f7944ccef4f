' Stand-in for the host's sign-in and rights service (LROOESecure): the host loads the user and the rights at its start.
Namespace LROOESecure

    Public Class LROOESecurityUser
        Public Property ID As Integer
    End Class

    Public Class LROOESecurityPolicy
        Public Property AllowRead As Boolean
        Public Property AllowWrite As Boolean

        Public Overrides Function ToString() As String
            Return String.Format("AllowRead={0}, AllowWrite={1}", AllowRead, AllowWrite)
        End Function
    End Class

    Public Class LROOESecurityProvider
        Public Shared Property CurrentUser As LROOESecurityUser

        ' Keyed by security name, or by security name and floor ID.
        Private Shared ReadOnly m_Rights As New Dictionary(Of String, LROOESecurityPolicy)

        ''' <summary>Sets a right as the host loads it; floorId Nothing sets the name's general entry.</summary>
        Public Shared Sub SetRight(name As String, floorId As String, allowRead As Boolean, allowWrite As Boolean)
            m_Rights(name & "|" & floorId) = New LROOESecurityPolicy With {.AllowRead = allowRead, .AllowWrite = allowWrite}
        End Sub

        Public Shared Sub ClearRights()
            m_Rights.Clear()
        End Sub

        ''' <summary>The name's general entry; a name with no entry grants nothing.</summary>
        Public Shared Function GetInheritedSecPolicy(name As String) As LROOESecurityPolicy
            Return GetInheritedSecPolicyProjectDependend(name, CStr(Nothing))
        End Function

        ''' <summary>The floor's entry; a floor with no entry of its own takes its name's general entry.</summary>
        Public Shared Function GetInheritedSecPolicyProjectDependend(name As String, floorId As String) As LROOESecurityPolicy
            Dim policy As LROOESecurityPolicy = Nothing
            If m_Rights.TryGetValue(name & "|" & floorId, policy) OrElse m_Rights.TryGetValue(name & "|", policy) Then
                Return policy
            End If
            Return New LROOESecurityPolicy()
        End Function

        ''' <summary>A right holds for several floors only where it holds for each; no floors give the general entry.</summary>
        Public Shared Function GetInheritedSecPolicyProjectDependend(name As String, floorIds As String()) As LROOESecurityPolicy
            If floorIds.Length = 0 Then Return GetInheritedSecPolicy(name)
            Dim policies = floorIds.Select(Function(id) GetInheritedSecPolicyProjectDependend(name, id)).ToList()
            Return New LROOESecurityPolicy With {.AllowRead = policies.All(Function(p) p.AllowRead),
                                                 .AllowWrite = policies.All(Function(p) p.AllowWrite)}
        End Function
    End Class

End Namespace
