''' <summary>
''' Wraps a native library's calls for listing card readers and reading a card's number, data and
''' photo. Each wrapper fills a string with spaces to serve as an output buffer, passes it to the
''' native call, then returns the text the call wrote into it. The integer card handle comes from
''' the caller, who selects a reader and checks for a card through the raw declarations.
''' </summary>
Module module1

    Declare Function OpenNIDLib Lib "RDNIDLib.dll" (ByVal DLXFN As String) As Integer
    Declare Function CloseNIDLib Lib "RDNIDlib.dll" () As Integer

    Declare Function getReaderListRD Lib "RDNIDlib.dll" (ByVal zReaders As String, ByVal size As Integer) As Integer
    Declare Function selectReaderRD Lib "RDNIDlib.dll" (ByVal zReaders As String) As Integer
    Declare Function deselectReaderRD Lib "RDNIDlib.dll" (ByVal obj As Integer) As Integer

    Declare Function isCardInsertRD Lib "RDNIDlib.dll" (ByVal obj As Integer) As Integer

    Declare Function getNIDNumberRD Lib "RDNIDlib.dll" (ByVal obj As Integer, ByVal strID As String) As Integer
    Declare Function getNIDDataRD Lib "RDNIDlib.dll" (ByVal obj As Integer, ByVal strID As String, ByVal sizeData As Integer) As Integer
    Declare Function getNIDPhotoRD Lib "RDNIDlib.dll" (ByVal obj As Integer, ByVal strData As String, ByRef sizeData As Integer) As Integer
    Declare Function getSoftwareInfoRD Lib "RDNIDlib.dll" (ByVal version As String) As Integer
    Declare Function getDLXInfoRD Lib "RDNIDlib.dll" (ByVal DLXInfo As String) As Integer

    Public Function getReaderList(ByRef rdList As String) As Integer
        Dim rd As String
        Dim sizeRD As Integer, res As Integer
        ' The 2048 spaces are the buffer the library writes into. Trim drops the unused padding.
        ' The list is returned even when res reports failure, so callers must check the return
        ' value.
        rd = Space(2048)
        sizeRD = Len(rd)

        res = getReaderListRD(rd, sizeRD)
        rdList = Trim(rd)
        getReaderList = res
    End Function


    Public Function getNIDNumber(ByVal mCard As Integer) As String
        Dim rd As String, res As Integer

        ' No size is passed with this buffer, so its 30 characters are all the room the number
        ' has.
        rd = Space(30)

        res = getNIDNumberRD(mCard, rd)
        ' Any nonzero result becomes an empty string, and the native code itself is not passed on.
        If (res <> 0) Then
            getNIDNumber = ""
        Else
            rd = Trim(rd)
            getNIDNumber = rd
        End If
    End Function


    Public Function getNIDData(ByVal mCard As Integer) As String
        Dim res As Integer, rd As String, sizeData As Integer

        rd = Space(1024)
        sizeData = Len(rd)

        res = getNIDDataRD(mCard, rd, sizeData)
        If (res <> 0) Then
            getNIDData = ""
        Else
            getNIDData = Trim(rd)
        End If
    End Function
    Public Function getNIDPhoto(ByVal mCard As Integer) As String
        Dim res As Integer, mData As String, sizeData As Integer

        sizeData = 5120

        mData = Space(sizeData)

        res = getNIDPhotoRD(mCard, mData, sizeData)
        If (res <> 0) Then
            getNIDPhoto = ""
        Else
            ' Unlike the other wrappers, this one is not trimmed, so all 5120 characters come back
            ' as they are.
            getNIDPhoto = mData
        End If
    End Function
End Module
