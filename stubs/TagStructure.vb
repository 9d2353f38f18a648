' Stand-in for the maker's MELLELIO.CabineTrack.TagStructure library, which no registry serves: the
' EPCs the reader reports, the 128-bit tag the forms decode, and the manager that tells new tags
' from repeats.
Imports System.Globalization

Namespace MELLELIO.CabineTrack.TagStructure

    ''' <summary>
    ''' An EPC as the reader reported it, in upper-case hex.
    ''' </summary>
    Public Class EpcTag
        Private ReadOnly mHex As String

        Public Sub New(hex As String)
            mHex = hex.ToUpperInvariant()
        End Sub

        Public Function GetHexStringFull() As String
            Return mHex
        End Function
    End Class

    ''' <summary>
    ''' The 128-bit tag, 32 hex digits: the header C5 (2 digits), the tag type (2 digits), the
    ''' sequence number (8 digits), then 20 digits that are not read.
    ''' </summary>
    Public Class Tag128
        Inherits EpcTag

        Private Const HexLength As Integer = 32
        Private Const Header As String = "C5"

        Public ReadOnly Property TagType As Byte
        Public ReadOnly Property SeqId As UInteger

        Private Sub New(hex As String)
            MyBase.New(hex)
            TagType = Byte.Parse(hex.Substring(2, 2), NumberStyles.HexNumber)
            SeqId = UInteger.Parse(hex.Substring(4, 8), NumberStyles.HexNumber)
        End Sub

        Friend Shared Function IsHex128(hex As String) As Boolean
            Dim part As ULong
            Return hex IsNot Nothing AndAlso hex.Length = HexLength AndAlso ULong.TryParse(hex.Substring(0, 16), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, part) AndAlso ULong.TryParse(hex.Substring(16), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, part)
        End Function

        ''' <summary>
        ''' Nothing for anything that is not a Tag128.
        ''' </summary>
        Public Shared Function TryConvertTagHexToTag128(hex As String) As Tag128
            If Not IsHex128(hex) OrElse Not hex.StartsWith(Header, StringComparison.OrdinalIgnoreCase) Then Return Nothing
            Return New Tag128(hex)
        End Function
    End Class

    Public NotInheritable Class Tag128Factory
        Private Shared mRegistered As Boolean

        ''' <summary>
        ''' Lets the reader build 128-bit EPCs: until this is called it builds none and reports no
        ''' tag.
        ''' </summary>
        Public Shared Sub Register()
            mRegistered = True
        End Sub

        ''' <summary>
        ''' The reader builds each EPC it reports here: a Tag128 where the hex is one, a plain
        ''' 128-bit EPC where not, and Nothing for anything else.
        ''' </summary>
        Public Shared Function CreateTag(hex As String) As EpcTag
            If Not mRegistered OrElse Not Tag128.IsHex128(hex) Then Return Nothing
            Dim tag As EpcTag = Tag128.TryConvertTagHexToTag128(hex)
            Return If(tag, New EpcTag(hex))
        End Function
    End Class

    ''' <summary>
    ''' Tells new tags from repeat reads. All times are in milliseconds.
    ''' </summary>
    Public Class TagManager
        Public Enum TagStatus
            [New]
            Repeat
        End Enum

        Private Class Sighting
            Public Counted As Date
            Public LastSeen As Date
        End Class

        Private ReadOnly mTags As New Dictionary(Of String, Sighting)
        Private ReadOnly mMaxTags As Integer
        Private ReadOnly mRescanTime As Integer
        Private ReadOnly mPurgeInterval As Integer
        Private mLastPurge As Date = Date.Now

        ''' <summary>
        ''' A tag unseen this long is New again when it is next read.
        ''' </summary>
        Public Property Remove_TimeOut As Integer

        ''' <param name="maxTags">the most tags remembered, the longest unseen forgotten first; 0 for
        ''' no limit</param>
        ''' <param name="rescanTime">a tag read all along is New again this long after it was last
        ''' counted</param>
        ''' <param name="purgeInterval">how often tags unseen for Remove_TimeOut are forgotten</param>
        Public Sub New(maxTags As Integer, removeTimeOut As Integer, rescanTime As Integer, purgeInterval As Integer)
            mMaxTags = maxTags
            Remove_TimeOut = removeTimeOut
            mRescanTime = rescanTime
            mPurgeInterval = purgeInterval
        End Sub

        Public Function AddTag(hex As String) As TagStatus
            Dim now As Date = Date.Now
            If (now - mLastPurge).TotalMilliseconds >= mPurgeInterval Then
                For Each key As String In mTags.Keys.ToArray()
                    If (now - mTags(key).LastSeen).TotalMilliseconds >= Remove_TimeOut Then mTags.Remove(key)
                Next
                mLastPurge = now
            End If
            Dim status As TagStatus = TagStatus.Repeat
            Dim seen As Sighting = Nothing
            If Not mTags.TryGetValue(hex, seen) Then
                seen = New Sighting()
                mTags(hex) = seen
                status = TagStatus.New
            ElseIf (now - seen.LastSeen).TotalMilliseconds >= Remove_TimeOut OrElse (now - seen.Counted).TotalMilliseconds >= mRescanTime Then
                status = TagStatus.New
            End If
            If status = TagStatus.New Then seen.Counted = now
            seen.LastSeen = now
            If mMaxTags > 0 AndAlso mTags.Count > mMaxTags Then
                mTags.Remove(mTags.OrderBy(Function(pair) pair.Value.LastSeen).First().Key)
            End If
            Return status
        End Function
    End Class

End Namespace
