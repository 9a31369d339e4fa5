Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Declared here with no members, so it adds only the type name.
    ''' </summary>
    Public Class SettingsBLL
    End Class
End Namespace
