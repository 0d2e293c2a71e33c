''' <summary>
''' スタンドイン: iTunes の COM タイプライブラリ iTunesLib の代わり。
''' iTunes も COM も無い環境で、コントローラが呼ぶメンバーだけを持つ小さなプレーヤー。
''' ライブラリは環境変数 ITUNES_LIBRARY が指すタブ区切りのテキストファイルから読み、変更はメモリ上だけに持つ。
''' 列: 曲名, アーティスト, アルバム, ジャンル, 時間(秒), レート, トラック番号, トラック数, ディスク番号, ディスク数,
'''     ファイル, 歌詞(\n で改行), アートワーク画像, プレイリスト(, 区切り)。1行目は見出し。
''' </summary>

#Region " 列挙定数 "
Public Enum ITPlayerState
    ITPlayerStateStopped
    ITPlayerStatePlaying
End Enum

Public Enum ITPlaylistRepeatMode
    ITPlaylistRepeatModeOff
    ITPlaylistRepeatModeOne
    ITPlaylistRepeatModeAll
End Enum

Public Enum ITPlaylistSearchField
    ITPlaylistSearchFieldAlbums
End Enum

Public Enum ITTrackKind
    ITTrackKindFile
End Enum
#End Region

#Region " iTunesApp "
''' <summary>
''' 本物のアプリケーションと同じく、1プロセスに1つのプレーヤー。New する度に同じプレーヤーを操作する。
''' </summary>
Public Class iTunesApp

    Private Shared mbRunning As Boolean
    Private Shared mobjSource As IITSource
    Private Shared mobjLibrary As IITPlaylist
    Private Shared mobjBrowserWindow As IITBrowserWindow
    Private Shared mobjCurrentTrack As IITTrack
    Private Shared mbPlaying As Boolean
    Private Shared mdblPosition As Double
    Private Shared mdtmLastUpdate As DateTime
    Private Shared mintSoundVolume As Integer
    Private Shared mbMute As Boolean
    Private Shared mintNextPlaylistID As Integer

    Public Sub New()
        If mbRunning Then Exit Sub

        Dim strLibraryPath As String = Environment.GetEnvironmentVariable("ITUNES_LIBRARY")
        If String.IsNullOrEmpty(strLibraryPath) Then
            Throw New FileNotFoundException("環境変数 ITUNES_LIBRARY にライブラリファイルが設定されていません。")
        End If
        ' 読めない時は File.ReadAllLines の例外をそのまま返す
        Dim astrLines() As String = File.ReadAllLines(strLibraryPath, Text.Encoding.UTF8)
        Dim strFolder As String = Path.GetDirectoryName(Path.GetFullPath(strLibraryPath))

        mintNextPlaylistID = 0
        mobjSource = New IITSource
        mobjLibrary = New IITPlaylist("ライブラリ", NextPlaylistID())
        mobjSource.Playlists.mlstPlaylists.Add(mobjLibrary)
        mobjBrowserWindow = New IITBrowserWindow
        mobjCurrentTrack = Nothing
        mbPlaying = False
        mdblPosition = 0
        mintSoundVolume = 50
        mbMute = False

        For intLine As Integer = 1 To astrLines.Length - 1
            If astrLines(intLine).Trim() = "" Then Continue For
            Dim astrCols() As String = (astrLines(intLine) & New String(ControlChars.Tab, 13)).Split(ControlChars.Tab)
            Dim objData As New TrackData With {
                .trackID = intLine,
                .Name = astrCols(0), .Artist = astrCols(1), .Album = astrCols(2), .Genre = astrCols(3),
                .Duration = ToInt(astrCols(4)), .Rating = ToInt(astrCols(5)),
                .TrackNumber = ToInt(astrCols(6)), .TrackCount = ToInt(astrCols(7)),
                .DiscNumber = ToInt(astrCols(8)), .DiscCount = ToInt(astrCols(9)),
                .Location = ToFullPath(strFolder, astrCols(10)),
                .Lyrics = astrCols(11).Replace("\n", vbCrLf),
                .ArtworkPath = ToFullPath(strFolder, astrCols(12))}
            mobjLibrary.Add(objData)
            For Each strPlaylist As String In astrCols(13).Split(","c)
                If strPlaylist.Trim() = "" Then Continue For
                Dim objPlaylist As IITPlaylist = mobjSource.Playlists.mlstPlaylists.Find(Function(p) p.Name = strPlaylist.Trim())
                If objPlaylist Is Nothing Then objPlaylist = CreatePlaylist(strPlaylist.Trim())
                objPlaylist.Add(objData)
            Next
        Next
        mobjBrowserWindow.SelectedPlaylist = mobjLibrary
        mdtmLastUpdate = Now
        mbRunning = True
    End Sub

    Private Shared Function ToInt(ByVal strValue As String) As Integer
        Dim intValue As Integer
        Integer.TryParse(strValue, intValue)
        Return intValue
    End Function

    Private Shared Function ToFullPath(ByVal strFolder As String, ByVal strPath As String) As String
        If strPath = "" Then Return ""
        Return Path.Combine(strFolder, strPath)
    End Function

    Private Shared Function NextPlaylistID() As Integer
        mintNextPlaylistID += 1
        Return mintNextPlaylistID
    End Function

#Region " 再生位置の進行 "
    ''' <summary>
    ''' 再生中は実時間で位置を進め、曲の終わりではリピート設定に従って次の曲へ移る。
    ''' </summary>
    Private Shared Sub Advance()
        Dim dtmNow As DateTime = Now
        If mbPlaying AndAlso mobjCurrentTrack IsNot Nothing Then
            mdblPosition += (dtmNow - mdtmLastUpdate).TotalSeconds
            Do While mobjCurrentTrack IsNot Nothing AndAlso mdblPosition >= mobjCurrentTrack.Duration
                mdblPosition -= mobjCurrentTrack.Duration
                If mobjCurrentTrack.Playlist.SongRepeat <> ITPlaylistRepeatMode.ITPlaylistRepeatModeOne Then
                    MoveTrack(1)
                End If
                If mobjCurrentTrack Is Nothing OrElse mobjCurrentTrack.Duration <= 0 Then Exit Do
            Loop
        End If
        mdtmLastUpdate = dtmNow
    End Sub

    ''' <summary>
    ''' プレイリストの再生順で前後へ移る。最後の曲の次は「全曲リピート」なら先頭、でなければ停止。
    ''' </summary>
    Private Shared Sub MoveTrack(ByVal intStep As Integer)
        With mobjCurrentTrack.Playlist
            Dim intOrder As Integer = mobjCurrentTrack.PlayOrderIndex + intStep
            If intOrder < 1 Then intOrder = 1
            If intOrder > .mlstOrder.Count Then
                If .SongRepeat = ITPlaylistRepeatMode.ITPlaylistRepeatModeAll AndAlso .mlstOrder.Count > 0 Then
                    intOrder = 1
                Else
                    mobjCurrentTrack = Nothing
                    mbPlaying = False
                    mdblPosition = 0
                    Exit Sub
                End If
            End If
            mobjCurrentTrack = .mlstOrder(intOrder - 1)
        End With
    End Sub

    Friend Shared Sub PlayTrack(ByVal objTrack As IITTrack)
        Advance()
        mobjCurrentTrack = objTrack
        mdblPosition = 0
        mbPlaying = True
    End Sub

    Friend Shared Sub TrackRemoved(ByVal objTrack As IITTrack)
        If mobjCurrentTrack Is objTrack Then
            mobjCurrentTrack = Nothing
            mbPlaying = False
            mdblPosition = 0
        End If
    End Sub

    Friend Shared ReadOnly Property Source As IITSource
        Get
            Return mobjSource
        End Get
    End Property
#End Region

#Region " 再生操作 "
    Public Sub PlayPause()
        Advance()
        If mobjCurrentTrack Is Nothing Then
            Dim objPlaylist As IITPlaylist = mobjBrowserWindow.SelectedPlaylist
            If objPlaylist.mlstOrder.Count > 0 Then objPlaylist.PlayFirstTrack()
        Else
            mbPlaying = Not mbPlaying
        End If
    End Sub

    Public Sub Pause()
        Advance()
        mbPlaying = False
    End Sub

    Public Sub [Stop]()
        Advance()
        mbPlaying = False
        mdblPosition = 0
    End Sub

    Public Sub NextTrack()
        Advance()
        If mobjCurrentTrack Is Nothing Then Exit Sub
        MoveTrack(1)
        mdblPosition = 0
    End Sub

    Public Sub PreviousTrack()
        Advance()
        If mobjCurrentTrack Is Nothing Then Exit Sub
        MoveTrack(-1)
        mdblPosition = 0
    End Sub

    Public Sub Quit()
        mbRunning = False
        mobjCurrentTrack = Nothing
        mbPlaying = False
    End Sub

    Public ReadOnly Property PlayerState As ITPlayerState
        Get
            Advance()
            If mbPlaying Then Return ITPlayerState.ITPlayerStatePlaying
            Return ITPlayerState.ITPlayerStateStopped
        End Get
    End Property

    ''' <summary>
    ''' 再生位置（秒）
    ''' </summary>
    Public Property PlayerPosition As Integer
        Get
            Advance()
            Return CInt(Math.Floor(mdblPosition))
        End Get
        Set(ByVal value As Integer)
            Advance()
            If mobjCurrentTrack Is Nothing Then Exit Property
            mdblPosition = Math.Max(0, Math.Min(value, mobjCurrentTrack.Duration))
        End Set
    End Property

    Public ReadOnly Property CurrentTrack As IITTrack
        Get
            Advance()
            Return mobjCurrentTrack
        End Get
    End Property

    Public ReadOnly Property CurrentPlaylist As IITPlaylist
        Get
            Advance()
            If mobjCurrentTrack Is Nothing Then Return Nothing
            Return mobjCurrentTrack.Playlist
        End Get
    End Property

    ''' <summary>
    ''' 音量（0～100）
    ''' </summary>
    Public Property SoundVolume As Integer
        Get
            Return mintSoundVolume
        End Get
        Set(ByVal value As Integer)
            mintSoundVolume = Math.Max(0, Math.Min(100, value))
        End Set
    End Property

    Public Property Mute As Boolean
        Get
            Return mbMute
        End Get
        Set(ByVal value As Boolean)
            ' Only stored here, and no sound is silenced because nothing is played, unlike iTunes,
            ' where setting it mutes audio output.
            mbMute = value
        End Set
    End Property
#End Region

#Region " ライブラリ "
    Public ReadOnly Property LibraryPlaylist As IITPlaylist
        Get
            Return mobjLibrary
        End Get
    End Property

    Public ReadOnly Property LibrarySource As IITSource
        Get
            Return mobjSource
        End Get
    End Property

    Public ReadOnly Property BrowserWindow As IITBrowserWindow
        Get
            Return mobjBrowserWindow
        End Get
    End Property

    Public Function CreatePlaylist(ByVal strName As String) As IITPlaylist
        Dim objPlaylist As New IITUserPlaylist(strName, NextPlaylistID())
        mobjSource.Playlists.mlstPlaylists.Add(objPlaylist)
        Return objPlaylist
    End Function
#End Region

End Class

Public Class iTunesAppClass
    Inherits iTunesApp
End Class
#End Region

#Region " ソース・ウィンドウ "
Public Class IITSource
    Public ReadOnly Property Playlists As New IITPlaylistCollection
End Class

Public Class IITBrowserWindow
    ''' <summary>
    ''' Only stored here, and setting it changes no window, unlike iTunes, where it minimizes or
    ''' restores the browser window.
    ''' </summary>
    Public Property Minimized As Boolean
    Public Property SelectedPlaylist As IITPlaylist
    Public ReadOnly Property Name As String = "iTunes"
End Class
#End Region

#Region " プレイリスト "
Public Class IITPlaylistCollection
    Implements IEnumerable

    Friend mlstPlaylists As New List(Of IITPlaylist)

    Public ReadOnly Property Count As Integer
        Get
            Return mlstPlaylists.Count
        End Get
    End Property

    ''' <summary>
    ''' 1から始まる番号。1はライブラリ。
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal intIndex As Integer) As IITPlaylist
        Get
            Return mlstPlaylists(intIndex - 1)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mlstPlaylists.GetEnumerator()
    End Function
End Class

Public Class IITPlaylist
    ''' <summary>曲の並び（Index の順）</summary>
    Friend mlstTracks As New List(Of IITTrack)
    ''' <summary>再生順（シャッフル中は並べ替えた順）</summary>
    Friend mlstOrder As New List(Of IITTrack)
    Private mbShuffle As Boolean
    Private Shared mobjRandom As New Random

    Friend Sub New(ByVal strName As String, ByVal intPlaylistID As Integer)
        Name = strName
        playlistID = intPlaylistID
    End Sub

    Public Property Name As String
    Public ReadOnly Property playlistID As Integer
    Public Property SongRepeat As ITPlaylistRepeatMode

    Public ReadOnly Property Tracks As IITTrackCollection
        Get
            Return New IITTrackCollection(mlstTracks, mlstOrder)
        End Get
    End Property

    ''' <summary>
    ''' 設定する度に新しい再生順を作る。
    ''' </summary>
    Public Property Shuffle As Boolean
        Get
            Return mbShuffle
        End Get
        Set(ByVal value As Boolean)
            mbShuffle = value
            mlstOrder = New List(Of IITTrack)(mlstTracks)
            If value Then
                For i As Integer = mlstOrder.Count - 1 To 1 Step -1
                    Dim j As Integer = mobjRandom.Next(i + 1)
                    Dim objTmp As IITTrack = mlstOrder(i)
                    mlstOrder(i) = mlstOrder(j)
                    mlstOrder(j) = objTmp
                Next
            End If
        End Set
    End Property

    Public Sub PlayFirstTrack()
        If mlstOrder.Count > 0 Then iTunesApp.PlayTrack(mlstOrder(0))
    End Sub

    Public Function Search(ByVal strText As String, ByVal enmField As ITPlaylistSearchField) As IITTrackCollection
        ' enmField is ignored and only album names are matched, case-insensitively, unlike iTunes,
        ' which searches the field it is given.
        Dim lstFound As List(Of IITTrack) = mlstTracks.FindAll(Function(t) InStr(t.Album, strText, CompareMethod.Text) > 0)
        Return New IITTrackCollection(lstFound, lstFound)
    End Function

    Friend Function Add(ByVal objData As TrackData) As IITTrack
        Dim objTrack As New IITFileOrCDTrack(objData, Me)
        mlstTracks.Add(objTrack)
        mlstOrder.Add(objTrack)
        Return objTrack
    End Function

    Friend Sub Remove(ByVal objData As TrackData)
        For Each objTrack As IITTrack In mlstTracks.FindAll(Function(t) t.mobjData Is objData)
            mlstTracks.Remove(objTrack)
            mlstOrder.Remove(objTrack)
            iTunesApp.TrackRemoved(objTrack)
        Next
    End Sub
End Class

Public Class IITUserPlaylist
    Inherits IITPlaylist

    Friend Sub New(ByVal strName As String, ByVal intPlaylistID As Integer)
        MyBase.New(strName, intPlaylistID)
    End Sub

    Public Sub AddTrack(ByVal objTrack As Object)
        Add(CType(objTrack, IITTrack).mobjData)
    End Sub
End Class
#End Region

#Region " 曲 "
Public Class IITTrackCollection
    Implements IEnumerable

    Private mlstTracks As List(Of IITTrack)
    Private mlstOrder As List(Of IITTrack)

    Friend Sub New(ByVal lstTracks As List(Of IITTrack), ByVal lstOrder As List(Of IITTrack))
        mlstTracks = lstTracks
        mlstOrder = lstOrder
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return mlstTracks.Count
        End Get
    End Property

    ''' <summary>1から始まる番号（Index の順）</summary>
    Default Public ReadOnly Property Item(ByVal intIndex As Integer) As IITTrack
        Get
            Return mlstTracks(intIndex - 1)
        End Get
    End Property

    ''' <summary>1から始まる再生順の番号</summary>
    Public ReadOnly Property ItemByPlayOrder(ByVal intIndex As Integer) As IITTrack
        Get
            Return mlstOrder(intIndex - 1)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mlstTracks.GetEnumerator()
    End Function
End Class

''' <summary>
''' 1曲分のデータ。同じ曲は全てのプレイリストでこれを共有する。
''' </summary>
Friend Class TrackData
    Public trackID As Integer
    Public Name, Artist, Album, Genre, Location, Lyrics, ArtworkPath As String
    Public Duration, Rating, TrackNumber, TrackCount, DiscNumber, DiscCount As Integer
End Class

''' <summary>
''' プレイリストの中の1曲
''' </summary>
Public Class IITTrack
    Friend mobjData As TrackData

    Friend Sub New(ByVal objData As TrackData, ByVal objPlaylist As IITPlaylist)
        mobjData = objData
        Playlist = objPlaylist
    End Sub

    Public ReadOnly Property Playlist As IITPlaylist

    Public ReadOnly Property trackID As Integer
        Get
            Return mobjData.trackID
        End Get
    End Property

    Public ReadOnly Property Name As String
        Get
            Return mobjData.Name
        End Get
    End Property

    Public ReadOnly Property Artist As String
        Get
            Return mobjData.Artist
        End Get
    End Property

    Public ReadOnly Property Album As String
        Get
            Return mobjData.Album
        End Get
    End Property

    Public Property Genre As String
        Get
            Return mobjData.Genre
        End Get
        Set(ByVal value As String)
            mobjData.Genre = value
        End Set
    End Property

    ''' <summary>時間（秒）</summary>
    Public ReadOnly Property Duration As Integer
        Get
            Return mobjData.Duration
        End Get
    End Property

    ''' <summary>時間（"m:ss"）</summary>
    Public ReadOnly Property Time As String
        Get
            Dim objSpan As TimeSpan = TimeSpan.FromSeconds(mobjData.Duration)
            If objSpan.TotalHours >= 1 Then Return objSpan.ToString("h\:mm\:ss")
            Return CInt(Math.Floor(objSpan.TotalMinutes)) & ":" & objSpan.ToString("ss")
        End Get
    End Property

    ''' <summary>レート（0～100）</summary>
    Public Property Rating As Integer
        Get
            Return mobjData.Rating
        End Get
        Set(ByVal value As Integer)
            mobjData.Rating = value
        End Set
    End Property

    Public ReadOnly Property TrackNumber As Integer
        Get
            Return mobjData.TrackNumber
        End Get
    End Property

    Public ReadOnly Property TrackCount As Integer
        Get
            Return mobjData.TrackCount
        End Get
    End Property

    Public ReadOnly Property DiscNumber As Integer
        Get
            Return mobjData.DiscNumber
        End Get
    End Property

    Public ReadOnly Property DiscCount As Integer
        Get
            Return mobjData.DiscCount
        End Get
    End Property

    ''' <summary>プレイリストの中の番号（1から）</summary>
    Public ReadOnly Property Index As Integer
        Get
            Return Playlist.mlstTracks.IndexOf(Me) + 1
        End Get
    End Property

    ''' <summary>プレイリストの再生順の番号（1から）</summary>
    Public ReadOnly Property PlayOrderIndex As Integer
        Get
            Return Playlist.mlstOrder.IndexOf(Me) + 1
        End Get
    End Property

    Public ReadOnly Property Kind As ITTrackKind
        Get
            ' Fixed to the file kind for every track, unlike iTunes, which also reports kinds such
            ' as CD, URL or shared-library tracks.
            Return ITTrackKind.ITTrackKindFile
        End Get
    End Property

    Public ReadOnly Property Artwork As IITArtworkCollection
        Get
            Return New IITArtworkCollection(mobjData.ArtworkPath)
        End Get
    End Property

    Public Sub Play()
        iTunesApp.PlayTrack(Me)
    End Sub

    ''' <summary>
    ''' ライブラリからの削除は全てのプレイリストから、それ以外はこのプレイリストからだけ消す。
    ''' </summary>
    Public Sub Delete()
        If Playlist Is iTunesApp.Source.Playlists(1) Then
            For Each objPlaylist As IITPlaylist In iTunesApp.Source.Playlists
                objPlaylist.Remove(mobjData)
            Next
        Else
            Playlist.Remove(mobjData)
        End If
    End Sub
End Class

Public Class IITFileOrCDTrack
    Inherits IITTrack

    Friend Sub New(ByVal objData As TrackData, ByVal objPlaylist As IITPlaylist)
        MyBase.New(objData, objPlaylist)
    End Sub

    ''' <summary>ファイルのパス。ファイルが無い時は ""。</summary>
    Public ReadOnly Property Location As String
        Get
            If mobjData.Location <> "" AndAlso File.Exists(mobjData.Location) Then Return mobjData.Location
            Return ""
        End Get
    End Property

    Public Property Lyrics As String
        Get
            Return mobjData.Lyrics
        End Get
        Set(ByVal value As String)
            mobjData.Lyrics = value
        End Set
    End Property
End Class
#End Region

#Region " アートワーク "
Public Class IITArtworkCollection
    Private mstrPath As String

    Friend Sub New(ByVal strPath As String)
        mstrPath = strPath
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            ' A track has at most one image here, unlike iTunes, where a track can hold several
            ' pieces of artwork.
            If mstrPath <> "" AndAlso File.Exists(mstrPath) Then Return 1
            Return 0
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal intIndex As Integer) As IITArtwork
        Get
            If intIndex <> 1 OrElse Count = 0 Then Throw New ArgumentOutOfRangeException(NameOf(intIndex))
            Return New IITArtwork(mstrPath)
        End Get
    End Property
End Class

Public Class IITArtwork
    Private mstrPath As String

    Friend Sub New(ByVal strPath As String)
        mstrPath = strPath
    End Sub

    Public Sub SaveArtworkToFile(ByVal strFilePath As String)
        File.Copy(mstrPath, strFilePath, True)
    End Sub
End Class
#End Region
