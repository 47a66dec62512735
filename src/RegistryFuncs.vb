' Reads and writes string values under one of two fixed registry roots, the product key or a
' separate security key, chosen per call. GetSetting and SaveSetting both build the key path
' through SubKey. They select HKEY_LOCAL_MACHINE only when MainKey exactly equals
' "HKEY_LOCAL_MACHINE"; any other text, including a lowercase spelling, selects the current user
' hive.
Imports Microsoft.Win32
Imports System.Object

Public Class RegistryFuncs

    ''' <summary>
    ''' These four values form the two root paths that SubKey builds, so changing them moves where
    ''' every setting is stored.
    ''' </summary>
    Private Shared mCompany As String = "Telsatra"
    Private Shared mProduct As String = "CAD Checker"
    Private Shared mSecSection As String = "LicSecData"
    Private Shared mSecProduct As String = "CC"

    ''' <summary>
    ''' DefaultValue is returned only when the key itself cannot be opened.
    ''' </summary>
    Public Shared Function GetSetting(ByVal MainKey As String, ByVal Section As String, ByVal Key As String, Security As Boolean, Optional ByVal DefaultValue As String = "") As String

        Dim regKey As RegistryKey

        Dim SubSect As String

        GetSetting = DefaultValue


        If MainKey = "HKEY_LOCAL_MACHINE" Then

            SubSect = SubKey(Security, Section)

            regKey = Registry.LocalMachine.OpenSubKey(SubSect, True)

        Else

            SubSect = SubKey(Security, Section)

            regKey = Registry.CurrentUser.OpenSubKey(SubSect, True)

        End If

        If Not (regKey Is Nothing) Then

            ' If the key exists but the value does not, GetValue returns its fallback 0, so the
            ' function gives "0" rather than DefaultValue.
            GetSetting = regKey.GetValue(Key, 0)

            regKey.Close()


        End If

    End Function

    Public Shared Function SaveSetting(ByVal MainKey As String, ByVal Section As String, ByVal Key As String, ByVal Setting As String, Security As Boolean) As Boolean

        Dim regKey As RegistryKey

        Dim SubSect As String

        SaveSetting = False

        If MainKey = "HKEY_LOCAL_MACHINE" Then

            SubSect = SubKey(Security, Section)

            regKey = Registry.LocalMachine.OpenSubKey(SubSect, True)

        Else

            SubSect = SubKey(Security, Section)

            regKey = Registry.CurrentUser.OpenSubKey(SubSect, True)

        End If

        ' A missing key is created, together with any missing parent keys, so a first save can
        ' succeed. True is returned only after SetValue has run, and registry exceptions are not
        ' caught here.
        If regKey Is Nothing Then

            If MainKey = "HKEY_LOCAL_MACHINE" Then
                regKey = Registry.LocalMachine.CreateSubKey(SubSect, True)
            Else
                regKey = Registry.CurrentUser.CreateSubKey(SubSect, True)
            End If

        End If

        If Not regKey Is Nothing Then

            regKey.SetValue(Key, Setting)

            regKey.Close()

            SaveSetting = True


        End If

    End Function

    ''' <summary>
    ''' Security switches the root to Software\LicSecData\CC. With Security False and Section
    ''' "Options", the result is Software\Telsatra\CAD Checker\Options.
    ''' </summary>
    Private Shared Function SubKey(Security As String, Section As String) As String

        Dim Subsec As String = ""

        Subsec = "Software\" & mCompany & "\" & mProduct

        If Security Then
            Subsec = "Software\" & mSecSection & "\" & mSecProduct

        End If

        ' Len is used as a Boolean here, so an empty or Nothing Section leaves the root path with
        ' no trailing backslash.
        If Len(Section) Then Subsec = Subsec & "\" & Section

        SubKey = Subsec


    End Function

End Class
