''' <summary>
''' Holds the settings for one HTTP request as public fields with defaults, plus enumerations
''' choosing the connection kind and text encoding; it has no methods, so callers set and read
''' fields directly.
''' </summary>
Public Class HttpInfo
    Public host As String = ""
    Public path As String = ""
    Public headers As String = ""
    Public method As String = "GET"
    Public isByteOut As Boolean = False
    Public isAsynch As Boolean = False
    Public getData As String = ""
    Public postData As String = ""
    Public cookies As String = ""
    Public connectType As enmConnectType = enmConnectType.XML
    ''' <summary>
    ''' All three encoding fields start as DefEnc, whose numeric value is 6.
    ''' </summary>
    Public postDataType As enmEncType = enmEncType.DefEnc
    Public postDataKOREncType As enmEncType = enmEncType.DefEnc
    Public ResponseDataKOREncType As enmEncType = enmEncType.DefEnc
    Public WindowName As String = "" ' 창 객체의 name 을 담는다.

    ''' <summary>
    ''' Nothing in this class links IsHostChanged to NewHost.
    ''' </summary>
    Public IsHostChanged As Boolean = False
    Public WindowClassName As String = ""
    Public NewHost As String = ""

    Public Enum enmConnectType
        XML
        HTTP
        WININET
        IMGBYTE
        IMGBYTEHTTP
        IMGBYTEWININET
    End Enum

    Public Enum enmEncType
        NoEnc = 0
        EucKR = 1
        JSON = 2
        UTF_8 = 3
        UTF_16 = 4
        UTF_32 = 5
        DefEnc = 6
    End Enum
End Class
