Public Class SigHeader
    Public Structure SIGHDRFLAGS
        Dim nCorner As UShort
        Dim nDepth As UShort
        'nCorners and nDepths shoud be given the number of corner and depths the signature was generated in 
        'nCorner is the corner the start of the signature is 
        'nDepth is the depth the start of the signature is
        Dim nAddress As UShort
        Dim nCCMAddress As Short
        Dim nAngleAddress As Short
        Dim nDistanceAddress As Short
        Dim nTimeAddress As Short
        Dim nIndex As UShort 'actual number of the signature starting at 0 (0,1,2,3.....)
        Dim nReserved0 As UShort
        Dim nReserved1 As UShort
        Dim nReserved2 As UShort
    End Structure
    ''' <summary>
    ''' Two bytes, indices 0 and 1.
    ''' </summary>
    Public sSignature(1) As Byte ' must be "GP" for general purpose
    Public cVersion As Byte
    Public cSubVersion As Byte
    ''' <summary>
    ''' Each name buffer holds 40 bytes, since the bound 39 is inclusive (indices 0 to 39).
    ''' </summary>
    Public szMonitorName(39) As Byte
    Public szPress(39) As Byte
    Public szDesc(39) As Byte
    Public szPlant(39) As Byte
    Public szPart(39) As Byte
    Public Time As UInteger
    Public nSignatures As UShort
    Public nPoints As UShort
    Public nPointsReserved As UShort
    Public nCorners As UShort
    Public nDepths As UShort
    Public bOuterValid As UShort
    Public bInnerValid As UShort
    Public bValidDepthReserved(3) As UShort
    Public bAngleValid As UShort
    Public bDistanceValid As UShort
    Public bTimeValid As UShort
    Public bDisplayWayReserved(3) As UShort
    Public bEnvelopesValid As UShort
    Public cReserved(61) As Byte
    ''' <summary>
    ''' VB array bounds are inclusive, so (63) gives 64 entries; sigflags, fCaps, fHighSet and
    ''' fLowSet each have one slot per signature index 0 to 63.
    ''' </summary>
    Public sigflags(63) As SIGHDRFLAGS
    Public fCaps(63) As Single
    Public fHighSet(63) As Single
    Public fLowSet(63) As Single
    Public bShunt As UShort
End Class
