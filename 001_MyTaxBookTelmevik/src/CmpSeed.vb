Public Class CmpSeed
    Private Declare Sub SetKey Lib "SeJsmEx.dll" _
        (ByVal szlpstrKey As String)
    Private Declare Sub EncryptString Lib "SeJsmEx.dll" _
        (ByVal szlpstrIn As String, ByVal szlpstrOut As String)
    Private Declare Sub DecryptString Lib "SeJsmEx.dll" _
        (ByVal szlpstrIn As String, ByVal szlpstrOut As String)
    ''' <summary>
    ''' Key handed to SetKey by GetSeedKeyID; the other two methods ignore it and set their own key
    ''' from a parameter.
    ''' </summary>
    Private m_SeedKey As String  '시드키

    Public Property SeedKey() As String
        Get
            Dim m_Retv As String = ""
            Return m_Retv
        End Get
        Set(ByVal value As String)
            m_SeedKey = value
        End Set
    End Property
    Public Function GetSeedKeyID(ByVal strID As String) As String
        ' The native routine writes into this preallocated 2048-space buffer, so it must exist
        ' before the call.
        Dim strEncID As String = Space(2048)

        ' The key is set by a separate call, so it must come before EncryptString.
        Call SetKey(m_SeedKey)
        Call EncryptString(strID, strEncID)

        strEncID = RTrim(Replace(strEncID, vbNullChar, ""))
        ' Cleaned output is cut to exactly 16 characters, e.g. 24 characters gives the first 16,
        ' while 10 characters gives an empty string.
        If Len(strEncID) < 16 Then
            GetSeedKeyID = ""
        Else
            GetSeedKeyID = Left(strEncID, 16)
        End If
    End Function

    Public Function GetDeCryptData(ByVal strKey As String, ByVal strEnCryptData As String) As String
        Dim DeCrpted As String

        Call SetKey(strKey)
        DeCrpted = Space(2048)
        Call DecryptString(strEnCryptData, DeCrpted)
        ' Trim removes both leading and trailing spaces, unlike the RTrim used in GetSeedKeyID.
        GetDeCryptData = Trim(Replace(DeCrpted, vbNullChar, ""))
    End Function

    Public Function SetEncryptData(ByVal strKey As String, ByVal strData As String) As String
        Dim EncStrData As String

        EncStrData = Space(2048)
        Call SetKey(strKey)
        Call EncryptString(strData, EncStrData)

        SetEncryptData = Trim(Replace(EncStrData, vbNullChar, ""))
    End Function

End Class
