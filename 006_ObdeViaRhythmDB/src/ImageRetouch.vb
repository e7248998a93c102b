' Provides a Windows Forms user control that loads a picture, shows it scaled inside the control,
' rotates it, lets the user drag a rectangle to trim it, undoes recent steps and exports the
' result as BMP, JPEG or PNG at a chosen pixel size. The image state lives in three parallel
' lists: source bitmaps, rendered bitmaps and rotation angles. Index 0 of each list is the current
' state, and a fourth list of index triples records where each undo step's saved entries sit in
' those lists. Editing methods first call SaveHistory, then change the index-0 entries, then call
' OutputDraw, which rebuilds the rendered bitmap through TurnCalc and NormalDraw; the Paint
' handler then draws that bitmap on screen. The lists stay Nothing until InitNewImage runs, so an
' image must be loaded through OpenImageFile or the OriginImage property before any editing method
' can work.
Option Strict On             '厳密な型指定
Option Explicit On           '変数宣言を強制
Option Infer Off             '型推論を許可しない 

Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Drawing.Imaging

Partial Public Class ImageRetouch
    Inherits System.Windows.Forms.UserControl

#Region "定数定義"
    '='''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '定数定義
    '='''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
#Region "プロパティカテゴリ用定数"
    '----------------------------------------------------------------------
    'プロパティカテゴリ用定数
    '----------------------------------------------------------------------
    Private Const CategoryName_ImageObj As String = "イメージオブジェクトプロパティ"
    Private Const CategoryName_ToolBar As String = "ツールバー、ステータスバー表示設定"
    Private Const CategoryName_RetouchSetting As String = "レタッチ設定"
    Private Const CategoryName_Log As String = "ログ設定"
#End Region

#Region "イベントカテゴリ用定数"
    '----------------------------------------------------------------------
    'イベントカテゴリ用定数
    '----------------------------------------------------------------------
    Private Const CategoryNameEvent As String = "Contosoオリジナルイベント"
#End Region

#Region "ログ用定数"
    '----------------------------------------------------------------------
    'ログ用定数
    '----------------------------------------------------------------------
    Private Const LogSaveEvent As String = "ファイル保存"
    Private Const LogFormName As String = "   [コントロール配置フォーム]: "
    Private Const LogCtrlName As String = "  [コントロール名]: "
    Private Const LogEvent As String = "   [イベント]: "
    Private Const LogExName As String = "   [例外クラス]: "
    Private Const LogExTrace As String = "   [スタックトレース]: "
#End Region

#Region "定数:デフォルトフォルダ"
    '----------------------------------------------------------------------
    'デフォルトフォルダ
    '----------------------------------------------------------------------
    Private Const CSIDL_DRIVES As String = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
    Private Const CLSIDL_NETWORK As String = "::{208D2C60-3AEA-1069-A2D7-08002B30309D}"
    Private Const CSIDL_PERSONAL As String = "::{450D8FBA-AD25-11D0-98A8-0800361B1103}"
#End Region

#Region "定数:ピクセルサイズ"
    '----------------------------------------------------------------------
    '画素サイズ
    '----------------------------------------------------------------------
    Private Const csQCIF_W As Integer = 128       'QCIF幅
    ''' <summary>
    ''' Width and height pairs are looked up by PixelSize_ModeToSize. The 128x96 pair is also the
    ''' fixed box that ThImage and the three-argument Save fit the thumbnail into.
    ''' </summary>
    Private Const csQCIF_H As Integer = 96       'QCIF高さ
    Private Const cQVGA_W As Integer = 320       'QVGA幅
    Private Const cQVGA_H As Integer = 240       'QVGA高さ
    Private Const cVGA_W As Integer = 640        'VGA幅
    Private Const cVGA_H As Integer = 480        'VGA高さ
    Private Const cSVGA_W As Integer = 800       'SVGA幅
    Private Const cSVGA_H As Integer = 600       'SVGA高さ
    Private Const cXGA_W As Integer = 1024        'XGA幅
    Private Const cXGA_H As Integer = 768        'XGA高さ
    Private Const cQuadVGA_W As Integer = 1280   'QAUD-VGA幅
    Private Const cQuadVGA_H As Integer = 960    'QAUD-VGA高さ
    Private Const cUXGA_W As Integer = 1600      'UXGA幅
    Private Const cUXGA_H As Integer = 1200      'UXGA高さ
#End Region

#Region "定数:動作履歴"
    ''' <summary>
    ''' These are positions inside each m_WorkingElem triple, holding the offsets into
    ''' m_OriginImage, m_Image and m_dblNowAngle in that order. SaveHistory's bit flags 1, 2 and 4
    ''' select the same three lists in the same order.
    ''' </summary>
    Private Const cOriginElem As Integer = 0
    Private Const cImageElem As Integer = 1
    Private Const cTurnElem As Integer = 2
#End Region

#End Region

#Region "列挙体"
    '----------------------------------------------------------------------
    '列挙体
    '----------------------------------------------------------------------
    Public Enum ExportImagePixelSize_Enum As Integer
        '標準ピクセルサイズ
        sQCIF = 0
        QVGA = 1
        VGA = 2
        SVGA = 3
        XGA = 4
        QuadVGA = 5
        UXGA = 6
        '手動(ExportImagePixelSize_Enumプロパティでサイズ指定する)
        Manual = 7
    End Enum
    ''' <summary>
    ''' SaveCore maps each value to an ImageFormat. Only JPEG goes through an explicit encoder so
    ''' that JpegQuality can be applied.
    ''' </summary>
    Public Enum ExportImageFormat_Enum As Integer
        'ビットマップ 
        Bitmap = 0
        'JPEG
        JPEG = 1
        PNG = 2
    End Enum
    ''' <summary>
    ''' NoImage holds until an image is loaded and again after ClearImage; None means an image is
    ''' loaded and no range is in progress. SelectRange is set by SelectRangeStart,
    ''' SelectRangeSettingNow by a left MouseDown, and SelectRangeSettingComplete by MouseUp. Paint
    ''' draws the selection rectangle only in the last two states.
    ''' </summary>
    Public Enum NowToolMode_Enum As Integer
        NoImage = 0
        None = 1
        SelectRange = 2   '範囲指定ボタン押下後、選択範囲設定前
        SelectRangeSettingNow = 3  '選択範囲設定中(1回目のマウスダウンから範囲が確定するまで)
        SelectRangeSettingComplete = 4  '範囲が確定された状態
    End Enum
#End Region

#Region "フィールド"
    Private m_strFormName As String      'フォーム名
    Private m_strCtrlName As String      'コントロール名
    Private m_blnOutputEventMsg As Boolean  'イベントログ出力を行うかどうか
    ''' <summary>
    ''' This is the undo stack of index triples. Entry 0 is the base, with all offsets 0.
    ''' SaveHistory inserts each new step at position 1, and each value says how many places back
    ''' from index 0 that step's saved entry sits in the matching list. A value of 1 in entry 1
    ''' tells BackHistory to drop index 0 of that list.
    ''' </summary>
    Private m_WorkingElem As List(Of List(Of Integer))  '各Stackアイテムが何番目のイメージ等を表しているかを記録
    Private m_intNowWorking As Integer  '行われているアクション以降のイメージを無効化しないといけないか判定するためのフィールド(実行前番目以降のセーブファイル削除)
    ''' <summary>
    ''' Index 0 is the bitmap the current state is rendered from; higher indices are states saved
    ''' for undo. The list is Nothing while no image is loaded, which the Paint handler and the
    ''' OriginImage getter test for.
    ''' </summary>
    Private m_OriginImage As List(Of Bitmap)  '元となるイメージオブジェクト
    ''' <summary>
    ''' Index 0 is rebuilt by OutputDraw at the rotated bounding size of the source. It is what
    ''' Image, ThImage, saving, trimming and the pointer readout read.
    ''' </summary>
    Private m_Image As List(Of Bitmap)        'リサイズ後のイメージオブジェクト
    Private m_intHistoryNum As Integer      '操作履歴を保持している数(Undoできる数)
    ''' <summary>
    ''' This is the box that ResizeOutputImage fits the exported image into. It is filled from the
    ''' size table whenever the mode is not Manual.
    ''' </summary>
    Private m_ExportImagePixelSize As Size      '出力画像の大きさモード(どのピクセルサイズで出力するか)。
    Private m_ExportImagePixelSizeMode As ExportImagePixelSize_Enum  '出力画像の大きさモード(どのピクセルサイズで出力するか)。
    Private m_intJpegQuality As Integer    'JPeg品質
    Private m_NowToolMode As NowToolMode_Enum '現在処理中かの判定
    Private m_ImageBackColor As Color   '背景色(回転の余白等の色)
    Private m_strInitialDirectory As String   '画像開くダイアログの初期表示フォルダ
    Private m_blnSaveDirecotry As Boolean    '最後に指定したフォルダを記憶するかどうか
    ''' <summary>
    ''' These are angles in degrees, with index 0 the current one. TurnImage keeps it within
    ''' -180..180, and Trimming resets it to 0.
    ''' </summary>
    Private m_dblNowAngle As List(Of Double)        '現在の回転角度
    Private m_intTurnBtnAngle As Integer    '回転ボタン押下時に何度ずつ回転させるか。
    ''' <summary>
    ''' Until MouseUp, m_SelectRange holds the signed drag vector from this start point, negative
    ''' when dragging left or up. MouseUp replaces both fields with the normalized top-left corner
    ''' and a positive size. Both fields are -1,-1 when no range is set.
    ''' </summary>
    Private m_SelectRange_StartPx As Point  '選択範囲の開始座標
    Private m_SelectRange As Point  '選択範囲の大きさ
    Private m_blnSelectRangeUseRate As Boolean  '選択範囲の大きさに割合を使うかどうかのフラグ
    Private m_SelectRangeRate As Size  '選択範囲の大きさの割合
#End Region

#Region "イベント"
    <System.ComponentModel.Description("新たなイメージを読み込んだ時に発生するイベント。")> _
    <System.ComponentModel.Category(CategoryNameEvent)> _
    Public Event NewImageEvent(ByVal sender As Object, ByVal e As System.EventArgs)
    <System.ComponentModel.Description("編集中のファイルをクリアした時に発生するイベント。")> _
    <System.ComponentModel.Category(CategoryNameEvent)> _
    Public Event ClearImageEvent(ByVal sender As Object, ByVal e As System.EventArgs)
    <System.ComponentModel.Category(CategoryNameEvent)> _
    <System.ComponentModel.Description("戻る機能で戻った時に発生するイベント。")> _
    Public Event BackHistroyEvent(ByVal sender As Object, ByVal e As System.EventArgs)
    <System.ComponentModel.Category(CategoryNameEvent)> _
    <System.ComponentModel.Description("イメージが回転されたときに発生するイベント。")> _
    Public Event ImageTurnEvent(ByVal sender As Object, ByVal e As System.EventArgs)
    <System.ComponentModel.Category(CategoryNameEvent)> _
    <System.ComponentModel.Description("選択範囲が確定されたときに発生するイベント。")> _
    Public Event SelectRangeDecisionEvent(ByVal sender As Object, ByVal e As System.EventArgs)
    <System.ComponentModel.Category(CategoryNameEvent)> _
    <System.ComponentModel.Description("選択範囲が解除されたときに発生するイベント。")> _
    Public Event SelectRangeCanselEvent(ByVal sender As Object, ByVal e As System.EventArgs)
    <System.ComponentModel.Description("トリミングされたときに発生するイベント。")> _
    <System.ComponentModel.Category(CategoryNameEvent)> _
    Public Event TrimmingEvent(ByVal sender As Object, ByVal e As System.EventArgs)
    <System.ComponentModel.Category(CategoryNameEvent)> _
    <System.ComponentModel.Description("トリミングされたときに発生するイベント。")> _
    Public Event SaveEvent(ByVal sender As Object, ByVal e As System.EventArgs)
#End Region

#Region "コンストラクタ"
    '-------------------------------------------------------------------------------
    'コンストラクタ
    '-------------------------------------------------------------------------------
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        '(各プロパティの DefaultValue 属性と同じ値を初期値とする)
        Me.ExportImagePixelSizeMode = ExportImagePixelSize_Enum.VGA
        Me.JpegQuality = 100
        Me.ImageBackColor = Color.White
        ' The CSIDL_DRIVES class ID string is passed unchanged to the open dialog as its initial
        ' folder until a file is opened with folder memory on.
        Me.InitialDirectory = CSIDL_DRIVES
        Me.MemoryOpenImageDirecotry = True
        Me.TurnBtnAngle = 90
        ' With one history step, SaveHistory keeps a single undo entry, so the back button undoes
        ' only the last rotation or trim.
        Me.HistoryNum = 1
        Me.SelectRangeUseRate = False
        Me.SelectRangeRate = New Size(1, 1)
        Me.OutputEventMsg = True

        ' 画像なしの状態(イメージ・回転角・操作履歴のリストは画像を読み込んだ時に生成する)
        Me.m_OriginImage = Nothing
        Me.m_Image = Nothing
        Me.m_dblNowAngle = Nothing
        Me.m_WorkingElem = Nothing
        Me.m_intNowWorking = 0
        ' The lists stay Nothing until InitNewImage creates them. The Paint and mouse handlers
        ' test for Nothing and do nothing until then.
        Me.m_NowToolMode = NowToolMode_Enum.NoImage
        ' 選択範囲確定前は -1,-1
        Me.m_SelectRange_StartPx = New Point(-1, -1)
        Me.m_SelectRange = New Point(-1, -1)

        ' ボタンの使用可否・ステータス表示の初期状態を設定
        Me.PrinovioImageRetouch_Load(Me, New System.EventArgs)
    End Sub
#End Region

#Region "プロパティ"
    '----------------------------------------------------------------------
    'イメージオブジェクトプロパティ
    '----------------------------------------------------------------------
    <System.ComponentModel.Description("処理元となるイメージオブジェクト。コントロール内で画像ファイル読み込み機能があるため、通常は設定する必要はない。フォーム側から強制的にリサイズしたいイメージを指定する場合や、コントロール内の画像ファイル読み込み機能を利用しない場合などに設定する。")> _
    <System.ComponentModel.Category(CategoryName_ImageObj)> _
    <System.ComponentModel.DefaultValue("")> _
    Public Property OriginImage() As Bitmap
        Get
            If m_OriginImage Is Nothing Then
                Return Nothing
            Else
                Return m_OriginImage(0)
            End If
        End Get
        Set(ByVal value As Bitmap)
            Try
                If Not value Is Nothing Then
                    ' The incoming bitmap is copied, so later changes the caller makes to its own
                    ' object do not reach the control. A Nothing value is ignored and leaves the
                    ' current image in place.
                    Dim bmpImg As New Bitmap(value)
                    Me.InitNewImage(bmpImg)
                    ' A directly assigned image has no file behind it, so the file label is
                    ' emptied after InitNewImage.
                    Me.lblFilePath.Text = ""
                End If
            Catch ex As Exception
                ' Any failure, including one from InitNewImage or OutputDraw, is rethrown as an
                ' ApplicationException wrapping the original exception.
                Throw New ApplicationException(ex.Message, ex)
            End Try
        End Set
    End Property

    <System.ComponentModel.Description("処理後のイメージオブジェクト。現時点での、トリミング、リサイズ後のイメージを返す。処理が確定してないものに関しては直近の確定したイメージをリサイズして返す。")> _
    <System.ComponentModel.Category(CategoryName_ImageObj)> _
    <System.ComponentModel.DefaultValue("")> _
        Public ReadOnly Property Image() As Bitmap
        Get
            Try
                If m_Image Is Nothing OrElse m_Image(0) Is Nothing Then : Return Nothing : End If
                ' The rendered bitmap is fitted into the export size on every read, so each read
                ' returns a new bitmap that the control does not keep.
                Return Me.ResizeOutputImage(m_ExportImagePixelSize, m_Image(0))
            Catch ex As Exception
                Throw New ApplicationException(ex.Message, ex)
            End Try
        End Get
    End Property

    <System.ComponentModel.Description("処理後のイメージオブジェクト(サムネイル)。現時点での、トリミング、リサイズ後のサムネイルを返す。処理が確定してないものに関しては直近の確定したイメージをサムネイル化して返す。サムネイルのサイズはsQCIF(128*96)である。")> _
    <System.ComponentModel.Category(CategoryName_ImageObj)> _
    <System.ComponentModel.DefaultValue("")> _
        Public ReadOnly Property ThImage() As Bitmap
        Get
            Try
                If m_Image Is Nothing OrElse m_Image(0) Is Nothing Then : Return Nothing : End If
                ' Works the same way as Image but with the fixed 128x96 box. For example, a
                ' 1000x500 rendered image comes back as 128x64.
                Return Me.ResizeOutputImage(New Size(csQCIF_W, csQCIF_H), m_Image(0))
            Catch ex As Exception
                Throw New ApplicationException(ex.Message, ex)
            End Try
        End Get
    End Property


    '----------------------------------------------------------------------
    'レタッチ設定
    '----------------------------------------------------------------------
    <System.ComponentModel.Description("出力画像の大きさモード(どのピクセルサイズで出力するか)。手動の場合はこのプロパティをManualとし、ExportImagePixelSizeプロパティに値を指定すること。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    <System.ComponentModel.DefaultValue(GetType(ExportImagePixelSize_Enum), "VGA")> _
    Public Property ExportImagePixelSizeMode() As ExportImagePixelSize_Enum
        Get
            Return Me.m_ExportImagePixelSizeMode
        End Get
        Set(ByVal value As ExportImagePixelSize_Enum)
            Me.m_ExportImagePixelSizeMode = value
            ' 手動指定でない場合はサイズも決定してしまう
            If Not (value = ExportImagePixelSize_Enum.Manual) Then
                Me.m_ExportImagePixelSize = PixelSize_ModeToSize(value)
            End If
        End Set
    End Property

    <System.ComponentModel.Description("出力画像の大きさモード(どのピクセルサイズで出力するか)。このプロパティで出力画像の大きさを設定するときはExportImagePixelSizeModeプロパティがManualでないとできない。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    <System.ComponentModel.DefaultValue(GetType(Size), "640,480")> _
    Public Property ExportImagePixelSize() As Size
        Get
            Return Me.m_ExportImagePixelSize
        End Get
        Set(ByVal value As Size)
            ' The setter is ignored unless the mode is already Manual. If the size is set first
            ' and the mode second, the size is lost.
            If m_ExportImagePixelSizeMode = ExportImagePixelSize_Enum.Manual Then
                Me.m_ExportImagePixelSize = value
            End If
        End Set
    End Property

    <System.ComponentModel.Description("Jpeg保存時の品質。Saveメソッドの引数にて、Jpeg保存選択時のみ有効。0～100まで指定可能。値が大きいほど高品質(ファイルサイズ大)。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    <System.ComponentModel.DefaultValue(100)> _
    Public Property JpegQuality() As Integer
        Get
            Return Me.m_intJpegQuality
        End Get
        Set(ByVal value As Integer)
            ' Out-of-range values are clamped rather than rejected. For example, 150 stores 100
            ' and -5 stores 0.
            If value < 0 Then : value = 0 : End If
            If value > 100 Then : value = 100 : End If
            Me.m_intJpegQuality = value
        End Set
    End Property

    <System.ComponentModel.Description("出力イメージの背景色。(回転等の余白の色)。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    <System.ComponentModel.DefaultValue(GetType(Color), "White")> _
   Public Property ImageBackColor() As Color
        Get
            Return Me.m_ImageBackColor
        End Get
        Set(ByVal value As Color)
            Me.m_ImageBackColor = value
        End Set
    End Property

    <System.ComponentModel.Description("画像ファイルを開くダイアログボックスでの初期表示フォルダ。絶対パスで指定。特殊フォルダはCLASS IDを指定すること。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    <System.ComponentModel.DefaultValue(CSIDL_DRIVES)> _
    Public Property InitialDirectory() As String
        Get
            Return m_strInitialDirectory
        End Get
        Set(ByVal value As String)
            m_strInitialDirectory = value
        End Set
    End Property

    <System.ComponentModel.Description("画像ファイルを開くダイアログボックスで、前回開いたファイルのあるフォルダを覚えておくかどうか。True:記憶する。　False:記憶しない。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property MemoryOpenImageDirecotry() As Boolean
        Get
            Return m_blnSaveDirecotry
        End Get
        Set(ByVal value As Boolean)
            m_blnSaveDirecotry = value
        End Set
    End Property

    <System.ComponentModel.Description("回転ボタン押下時に何度ずつ回転させるか。有効値は0～180。無効な値は90とする。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    <System.ComponentModel.DefaultValue(90)> _
    Public Property TurnBtnAngle() As Integer
        Get
            Return m_intTurnBtnAngle
        End Get
        Set(ByVal value As Integer)
            ' Values outside 0..180 fall back to 90, so 270 becomes 90. The captions and tooltips
            ' of both turn buttons are then rebuilt from the stored value.
            If value < 0 OrElse value > 180 Then : value = 90 : End If
            m_intTurnBtnAngle = value
            btnRightTurn.ToolTipText = "右に" & m_intTurnBtnAngle.ToString & "°回転"
            btnLeftTurn.ToolTipText = "左に" & m_intTurnBtnAngle.ToString & "°回転"
            btnRightTurn.Text = "右に" & m_intTurnBtnAngle.ToString & "°回転"
            btnLeftTurn.Text = "左に" & m_intTurnBtnAngle.ToString & "°回転"
        End Set
    End Property

    <System.ComponentModel.Description("戻る機能で何回前まで戻るかを指定。。有効値は0-20。0未満は0、20以上は20とみなす。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    <System.ComponentModel.DefaultValue(1)> _
    Public Property HistoryNum() As Integer
        Get
            Return Me.m_intHistoryNum
        End Get
        Set(ByVal value As Integer)
            ' The value is clamped to 0..20. At 0, SaveHistory records nothing, so the back button
            ' stays disabled. A lowered value takes effect at the next SaveHistory, which trims
            ' the older steps.
            If value < 0 Then : value = 0 : End If
            If value >= 20 Then : value = 20 : End If
            Me.m_intHistoryNum = value
        End Set
    End Property

    <System.ComponentModel.Description("現在の画像の回転角。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    Public ReadOnly Property NowAngle() As Double
        Get
            ' Returns 0 while no image is loaded. Otherwise it returns the current angle in
            ' degrees, which TurnImage keeps between -180 and 180.
            If m_dblNowAngle Is Nothing Then
                Return 0
            Else
                Return m_dblNowAngle(0)
            End If
        End Get
    End Property

    <System.ComponentModel.Description("選択範囲の開始点。選択範囲確定後に有効な値を返す。選択範囲確定前には-1,-1を返す。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    Public ReadOnly Property SelectRange_StartPx() As Point
        Get
            Return m_SelectRange_StartPx
        End Get
    End Property

    <System.ComponentModel.Description("選択範囲の大きさ。選択範囲確定後に有効な値を返す。選択範囲確定前には-1,-1を返す。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    Public ReadOnly Property SelectRangeSize() As Point
        Get
            ' During a drag this is the signed vector from the start point. It becomes a positive
            ' size only once MouseUp normalizes it.
            Return m_SelectRange
        End Get
    End Property

    <System.ComponentModel.Description("選択範囲でアスペクト比を固定するかどうか。アスペクト比固定する場合の実際の比率はSelectRangeRateプロパティに指定する。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    <System.ComponentModel.DefaultValue(False)> _
    Public Property SelectRangeUseRate() As Boolean
        Get
            Return Me.m_blnSelectRangeUseRate
        End Get
        Set(ByVal value As Boolean)
            Me.m_blnSelectRangeUseRate = value
        End Set
    End Property


    <System.ComponentModel.Description("選択範囲のアスペクト比。SelectRangeUseRateプロパティがTrueのときのみ有効。Widht,Hightのいずれかが1未満である場合は、強制的に1とする。")> _
    <System.ComponentModel.Category(CategoryName_RetouchSetting)> _
    <System.ComponentModel.DefaultValue(GetType(Size), "1,1")> _
    Public Property SelectRangeRate() As Size
        Get
            Return Me.m_SelectRangeRate
        End Get
        Set(ByVal value As Size)
            ' Each side below 1 is raised to 1, so the width/height ratio used by
            ' SelectRangeStartPointCalc always has a positive denominator.
            If value.Width < 1 Then : value.Width = 1 : End If
            If value.Height < 1 Then : value.Height = 1 : End If
            Me.m_SelectRangeRate = value
        End Set
    End Property

    '----------------------------------------------------------------------
    'ツールバー、ステータスバー表示設定
    '----------------------------------------------------------------------
    <System.ComponentModel.Description("ツールバー表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property ToolBarVisible() As Boolean
        Get
            Return Me.ToolBar.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.ToolBar.Visible = value
            ' The repaint lets the Paint handler recompute the height left for the picture and
            ' move the picture box under or out from under the toolbar.
            Me.picWorkingImage.Refresh()
        End Set
    End Property

    <System.ComponentModel.Description("ファイル開くボタン表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property OpenButtonVisible() As Boolean
        Get
            Return Me.btnOpen.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.btnOpen.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("ファイル開くボタン表示スタイル。")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.ToolStripItemDisplayStyle), "Image")> _
    Public Property OpenButtonDisplayStyle() As System.Windows.Forms.ToolStripItemDisplayStyle
        Get
            Return Me.btnOpen.DisplayStyle
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripItemDisplayStyle)
            Me.btnOpen.DisplayStyle = value
        End Set
    End Property

    <System.ComponentModel.Description("画像クリアボタン表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property ClearImageButtonVisible() As Boolean
        Get
            Return Me.btnClearImage.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.btnClearImage.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("画像クリアボタン表示スタイル。")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.ToolStripItemDisplayStyle), "Image")> _
    Public Property ClearImageDisplayStyle() As System.Windows.Forms.ToolStripItemDisplayStyle
        Get
            Return Me.btnClearImage.DisplayStyle
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripItemDisplayStyle)
            Me.btnClearImage.DisplayStyle = value
        End Set
    End Property

    <System.ComponentModel.Description("戻るボタン表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property BackButtonVisible() As Boolean
        Get
            Return Me.btnBack.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.btnBack.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("戻るボタン表示スタイル。")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.ToolStripItemDisplayStyle), "Image")> _
    Public Property BackButtonDisplayStyle() As System.Windows.Forms.ToolStripItemDisplayStyle
        Get
            Return Me.btnBack.DisplayStyle
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripItemDisplayStyle)
            Me.btnBack.DisplayStyle = value
        End Set
    End Property

    <System.ComponentModel.Description("回転ラベル表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property TurnLabelVisible() As Boolean
        Get
            Return Me.lblTurn.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lblTurn.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("回転ボタン表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property TurnButtonVisible() As Boolean
        Get
            Return Me.btnLeftTurn.Visible
        End Get
        Set(ByVal value As Boolean)
            ' Both turn buttons share one flag; the getter reports only the left button.
            Me.btnLeftTurn.Visible = value
            Me.btnRightTurn.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("回転ボタン表示スタイル。")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.ToolStripItemDisplayStyle), "Image")> _
    Public Property TurnButtonDisplayStyle() As System.Windows.Forms.ToolStripItemDisplayStyle
        Get
            Return Me.btnLeftTurn.DisplayStyle
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripItemDisplayStyle)
            Me.btnLeftTurn.DisplayStyle = value
            Me.btnRightTurn.DisplayStyle = value
        End Set
    End Property

    <System.ComponentModel.Description("選択範囲ラベル表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property SlectRangeLabelVisible() As Boolean
        Get
            Return Me.lblSelectRange.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lblSelectRange.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("選択範囲ボタン表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property SlectRangeButtonVisible() As Boolean
        Get
            Return Me.btnSelectRange.Visible
        End Get
        Set(ByVal value As Boolean)
            ' The select button and the cancel button share one flag; the getter reads only the
            ' select button.
            Me.btnSelectRange.Visible = value
            Me.btnCanselSelectRange.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("選択範囲ボタン表示スタイル。")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.ToolStripItemDisplayStyle), "Image")> _
    Public Property SelectRangeButtonDisplayStyle() As System.Windows.Forms.ToolStripItemDisplayStyle
        Get
            Return Me.btnSelectRange.DisplayStyle
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripItemDisplayStyle)
            Me.btnSelectRange.DisplayStyle = value
            Me.btnCanselSelectRange.DisplayStyle = value
        End Set
    End Property

    <System.ComponentModel.Description("トリミングボタン表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property TrimmingButtonVisible() As Boolean
        Get
            Return Me.btnTrimming.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.btnTrimming.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("トリミングボタン表示スタイル。")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.ToolStripItemDisplayStyle), "Image")> _
    Public Property TrimmingButtonDisplayStyle() As System.Windows.Forms.ToolStripItemDisplayStyle
        Get
            Return Me.btnTrimming.DisplayStyle
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripItemDisplayStyle)
            Me.btnTrimming.DisplayStyle = value
        End Set
    End Property

    <System.ComponentModel.Description("ステータスバー表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property StatusBarVisible() As Boolean
        Get
            Return Me.StatusBar.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.StatusBar.Visible = value
            ' As with the toolbar, the repaint recomputes the available height for the picture.
            Me.picWorkingImage.Refresh()
        End Set
    End Property

    <System.ComponentModel.Description("処理中ステータス表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property StatusLabelVisible() As Boolean
        Get
            Return Me.lblStatus.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lblStatus.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("処理中ファイル表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property FilePathLabelVisible() As Boolean
        Get
            Return Me.lblFilePath.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lblFilePath.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("現在のイメージファイルサイズ表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property ImageSizeLabelVisible() As Boolean
        Get
            Return Me.lblImageSize.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lblImageSize.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("現在のイメージに対するポインタ位置表示フラグ。True:表示 False:非表示")> _
    <System.ComponentModel.Category(CategoryName_ToolBar)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property PointerLocatinLabelVisible() As Boolean
        Get
            Return Me.lblPointerLocatin.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lblPointerLocatin.Visible = value
        End Set
    End Property
    '----------------------------------------------------------------------
    'ログ設定
    '----------------------------------------------------------------------
    <System.ComponentModel.Description("イベントのログ出力を行うかどうか。True:出力する False:出力しない")> _
    <System.ComponentModel.Category(CategoryName_Log)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property OutputEventMsg() As Boolean
        Get
            Return m_blnOutputEventMsg
        End Get
        Set(ByVal value As Boolean)
            m_blnOutputEventMsg = value
        End Set
    End Property
#End Region

#Region "内部メソッド"
    '='''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '内部メソッド
    '='''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '----------------------------------------------------------------------
    'プロパティ用内部処理
    '----------------------------------------------------------------------
    Private Function PixelSize_ModeToSize(ByVal Mode As ExportImagePixelSize_Enum) As Size
        ' Manual has no case, so it would return an empty 0x0 Size. The only caller skips Manual.
        Dim ReturnSize As New Size
        Select Case Mode
            Case ExportImagePixelSize_Enum.sQCIF
                ReturnSize.Width = csQCIF_W
                ReturnSize.Height = csQCIF_H
            Case ExportImagePixelSize_Enum.QVGA
                ReturnSize.Width = cQVGA_W
                ReturnSize.Height = cQVGA_H
            Case ExportImagePixelSize_Enum.VGA
                ReturnSize.Width = cVGA_W
                ReturnSize.Height = cVGA_H
            Case ExportImagePixelSize_Enum.SVGA
                ReturnSize.Width = cSVGA_W
                ReturnSize.Height = cSVGA_H
            Case ExportImagePixelSize_Enum.XGA
                ReturnSize.Width = cXGA_W
                ReturnSize.Height = cXGA_H
            Case ExportImagePixelSize_Enum.QuadVGA
                ReturnSize.Width = cQuadVGA_W
                ReturnSize.Height = cQuadVGA_H
            Case ExportImagePixelSize_Enum.UXGA
                ReturnSize.Width = cUXGA_W
                ReturnSize.Height = cUXGA_H
        End Select
        Return ReturnSize
    End Function
    '----------------------------------------------------------------------
    'イメージ描画機能内部処理
    '----------------------------------------------------------------------
    Private Function ResizeOutputImage(ByVal ExportSize As Size, ByRef img As Bitmap) As Bitmap
        ' Fits the image inside ExportSize while keeping its aspect ratio: first by width, then by
        ' height if the scaled height is too tall. For example, 2000x1000 into 640x480 gives
        ' 640x320, and 1000x2000 gives 240x480.
        Dim intImageWidth As Integer = ExportSize.Width
        Dim intImageHigh As Integer = CInt((ExportSize.Width / img.Width) * img.Height)
        'ヨコナガではなくタテナガであれば・・
        If intImageHigh > ExportSize.Height Then
            intImageHigh = ExportSize.Height
            intImageWidth = CInt((ExportSize.Height / img.Height) * img.Width)
        End If
        '元の画像より大きい場合は元の画像の大きさにする。
        If intImageWidth > img.Width AndAlso intImageHigh > img.Height Then
            intImageWidth = img.Width : intImageHigh = img.Height
        End If

        Dim bmpImage As New Bitmap(intImageWidth, intImageHigh)
        Dim g As Graphics = Graphics.FromImage(bmpImage)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        ' The background color shows through wherever the source has transparent pixels.
        g.FillRectangle(New SolidBrush(m_ImageBackColor), 0, 0, intImageWidth, intImageHigh)
        g.DrawImage(img, 0, 0, intImageWidth, intImageHigh)
        g.Dispose()
        Return bmpImage
    End Function
    '角度を指定して、格矩形に外に出る３つの頂点を指定してくれる。
    Private Function TurnCalc(ByVal dblNowAngle As Double, ByVal intWidth As Integer, ByVal intHigh As Integer, ByRef intMinRectW As Integer, ByRef intMinRectH As Integer) As PointF()

        '円弧度を計算(左周り)
        Dim intAngle As Double = dblNowAngle
        Dim dblTopLen As Double
        Dim dblLeftLen As Double
        Dim dblAmari As Double
        Dim dblTopHaba As Double
        Dim dblLeftHaba As Double
        Dim dblRadian As Double
        ' A negative angle keeps its negative radian value, while intAngle is moved into 180..360
        ' only to choose a branch. For example, -90 degrees selects the 270 branch with a radian
        ' value of -pi/2.
        If dblNowAngle >= 0 Then
            dblRadian = dblNowAngle / (180 / Math.PI)
        Else
            dblRadian = intAngle / (180 / Math.PI)
            intAngle = 360 + dblNowAngle
        End If
        'アークタンジェントを求める
        Dim dblArcTan As Double = Math.Atan(intHigh / intWidth)
        'ベースの長さを求める
        dblLeftHaba = intWidth / Math.Cos(dblArcTan)

        '角度ごとに横幅を求める
        If intAngle < 90 Then
            ' The ratio of dblTopHaba to dblLeftHaba, computed below, becomes the scale factor r
            ' applied to every rotated coordinate. At 0 degrees both equal the diagonal, so r is
            ' 1; a 400x300 picture gives 500 and 500.
            dblAmari = Math.PI / 2 - dblRadian - dblArcTan
            dblTopHaba = intHigh / Math.Cos(dblAmari)
        ElseIf intAngle > 90 AndAlso intAngle < 180 Then
            dblAmari = Math.PI / 2 - (dblRadian / 2) - dblArcTan
            dblTopHaba = intHigh / Math.Cos(dblAmari)
        ElseIf intAngle > 180 AndAlso intAngle < 270 Then
            dblAmari = Math.PI / 2 - dblRadian - Math.PI - dblArcTan
            dblTopHaba = intHigh / Math.Cos(dblAmari)
        ElseIf intAngle > 270 Then
            dblAmari = Math.PI / 2 - (dblRadian - (Math.PI * 1.5)) - dblArcTan
            dblTopHaba = intHigh / Math.Cos(dblAmari)
        End If
        Dim intRetio As Double
        ' At exactly 90, 180 and 270 degrees none of the branches above assigns dblTopHaba, so the
        ' ratio is set directly here. At 90 or 270 it is height/width, so a 400x300 picture is
        ' scaled by 0.75.
        If intAngle = 90 OrElse intAngle = 270 Then
            intRetio = intHigh / intWidth
        ElseIf intAngle = 180 Then
            intRetio = 1
        Else
            intRetio = dblTopHaba / dblLeftHaba
        End If

        '幅のベースを決定
        dblTopLen = intHigh * intRetio * Math.Cos(Math.PI / 2 - dblRadian)
        'ペンギンのしっぽを計算
        dblLeftLen = dblTopLen * Math.Tan(Math.Acos(dblTopLen / (intHigh * intRetio)))
        'ベース幅を求める
        intMinRectW = CInt(Math.Abs(intWidth * intRetio * Math.Cos(dblRadian)) + Math.Abs(intHigh * intRetio * Math.Sin(dblRadian)))
        ' Together with the width line above, this gives the bounding box of the scaled, rotated
        ' picture: |w·r·cos|+|h·r·sin| wide and |w·r·sin|+|h·r·cos| high. A 400x300 picture comes
        ' out 400x300 at 0 degrees and 225x300 at 90 degrees.
        intMinRectH = CInt(Math.Abs(intWidth * intRetio * Math.Sin(dblRadian)) + Math.Abs((intHigh * intRetio) * Math.Cos(dblRadian)))

        '角度ごとに描画開始座標を設定
        Dim dblStartRectPoint_X As Single
        Dim dblStartRectPoint_Y As Single
        ' This is where the picture's top-left corner lands inside the box. For 400x300 it is near
        ' (0,0) at 0 degrees, (225,0) at 90, (400,300) at 180 and (0,300) at -90.
        If intAngle < 90 Then
            dblStartRectPoint_X = CSng(dblTopLen)
            dblStartRectPoint_Y = 0
        ElseIf intAngle >= 90 AndAlso intAngle < 180 Then
            dblStartRectPoint_X = intMinRectW
            dblStartRectPoint_Y = CSng(dblLeftLen)
        ElseIf intAngle >= 180 AndAlso intAngle < 270 Then
            dblStartRectPoint_X = CSng(intMinRectW - Math.Abs(dblTopLen))
            dblStartRectPoint_Y = intMinRectH
        ElseIf intAngle >= 270 Then
            dblStartRectPoint_X = 0
            dblStartRectPoint_Y = CSng(intMinRectH - Math.Abs(dblLeftLen))
        End If
        ' The top-right and bottom-left corners follow from the top-left corner plus the scaled
        ' width and height vectors rotated by the angle. For 400x300 at 90 degrees they are
        ' (225,300) and (0,0); for that start point, DrawImage turns this into a clockwise quarter
        ' turn.
        Dim RightTopPoint_X As Single = dblStartRectPoint_X + _
             (CSng(intWidth * Math.Cos(dblRadian) * intRetio))
        Dim RightTopPoint_Y As Single = dblStartRectPoint_Y + _
             (CSng(intWidth * Math.Sin(dblRadian) * intRetio))

        Dim LeftBottomPoint_X As Single = dblStartRectPoint_X - _
             (CSng(intHigh * Math.Sin(dblRadian) * intRetio))
        Dim LeftBottomPoint_Y As Single = dblStartRectPoint_Y + _
             (CSng(intHigh * Math.Cos(dblRadian) * intRetio))

        Dim LeftTopPoint As New PointF(dblStartRectPoint_X, dblStartRectPoint_Y)
        Dim RightTopPoint As New PointF(RightTopPoint_X, RightTopPoint_Y)
        Dim LeftBottomPoint As New PointF(LeftBottomPoint_X, LeftBottomPoint_Y)

        '外接矩形の３つの座標を返す
        Return New PointF() {LeftTopPoint, RightTopPoint, LeftBottomPoint}

    End Function
    '----------------------------------------------------------------------
    '(マウス)選択範囲設定内部処理
    '----------------------------------------------------------------------
    Private Function SelectRangeStartPointCalc() As Point()
        ' Works on the absolute drag size and returns two points in picture-box pixels: the
        ' top-left corner and a positive size. Paint calls it on every redraw during a drag, and
        ' MouseUp calls it once to store the result.
        Dim SelectRangeWorking As New Point
        SelectRangeWorking.X = System.Math.Abs(Me.m_SelectRange.X)
        SelectRangeWorking.Y = System.Math.Abs(Me.m_SelectRange.Y)
        Dim SelectRangeStartPoint As New Point

        '範囲が正しいサイズかチェック。ただし返り値がPointなのでWidthは指定の Widht*Height とする
        '選択範囲を計算する。
        '割合をみて固定する場合
        If Me.m_blnSelectRangeUseRate Then

            ' With a fixed ratio, the side that is too long is cut to match. For example, a 4:3
            ' ratio and a 200x100 drag give 133x100, while a 100x200 drag gives 100x75.
            Dim intRate As Double = CDbl(m_SelectRangeRate.Width) / CDbl(m_SelectRangeRate.Height)

            If CDbl(SelectRangeWorking.X) / CDbl(SelectRangeWorking.Y) > intRate Then
                SelectRangeWorking.X = CInt(SelectRangeWorking.Y * intRate)
            ElseIf CDbl(SelectRangeWorking.X) / CDbl(SelectRangeWorking.Y) < intRate Then
                SelectRangeWorking.Y = CInt(SelectRangeWorking.X / intRate)
            End If
        End If

        '座標を決定する
        '第１象限に選択範囲を指定した場合
        If Me.m_SelectRange.X < 0 AndAlso Me.m_SelectRange.Y < 0 Then
            ' Dragging up and left makes the start point the bottom-right corner, so the size is
            ' subtracted on both axes. For example, start (300,200) with drag (-100,-50) gives the
            ' top-left corner (200,150).
            SelectRangeStartPoint.X = Me.m_SelectRange_StartPx.X - SelectRangeWorking.X
            SelectRangeStartPoint.Y = Me.m_SelectRange_StartPx.Y - SelectRangeWorking.Y
            '第２象限に選択範囲を指定した場合
        ElseIf Me.m_SelectRange.X > 0 AndAlso Me.m_SelectRange.Y < 0 Then
            ' Dragging right and up keeps x and moves y up by the height.
            SelectRangeStartPoint.X = Me.m_SelectRange_StartPx.X
            SelectRangeStartPoint.Y = Me.m_SelectRange_StartPx.Y - SelectRangeWorking.Y
            '第３象限に選択範囲を指定した場合
        ElseIf Me.m_SelectRange.X < 0 AndAlso Me.m_SelectRange.Y > 0 Then
            ' Dragging left and down moves x left by the width and keeps y.
            SelectRangeStartPoint.X = Me.m_SelectRange_StartPx.X - SelectRangeWorking.X
            SelectRangeStartPoint.Y = Me.m_SelectRange_StartPx.Y
            '第４象限に選択範囲を指定した場合
        Else
            ' A down-right drag, and any drag with a zero component, use the start point as the
            ' top-left corner unchanged.
            SelectRangeStartPoint = Me.m_SelectRange_StartPx
        End If

        '範囲チェック
        If SelectRangeStartPoint.X + SelectRangeWorking.X > picWorkingImage.Width Then
            ' The size is shortened so the rectangle ends at the picture box edge; the start point
            ' is not moved. Because this clipping comes after the ratio fit, a clipped rectangle
            ' can depart from the fixed ratio.
            SelectRangeWorking.X = picWorkingImage.Width - SelectRangeStartPoint.X
        End If
        If SelectRangeStartPoint.Y + SelectRangeWorking.Y > picWorkingImage.Height Then
            SelectRangeWorking.Y = picWorkingImage.Height - SelectRangeStartPoint.Y
        End If

        Return New Point() {SelectRangeStartPoint, SelectRangeWorking}
    End Function
    '----------------------------------------------------------------------
    '描画処理
    '処理中の形式
    '   1.最後に実行されたn番目を保持しておく…　ExecCnt
    '   2.undoの機能で戻ったときに、戻った位置を保持しておく。…BackExecCnt
    '   3.Undo処理中に他の処理が行われたとき、履歴の最大数を超えないnK番目以降を削除する。
    '   4.Undo処理中に他の処理が行われたとき、nK番目+1以降のベース回転角が正しく作動するよう、変数の値を修正する。
    '----------------------------------------------------------------------

    '元となるイメージを編集対象のサイズに変更する
    Private Sub OutputDraw()
        ' Rebuilds m_Image(0) at full source resolution from m_OriginImage(0) turned by
        ' m_dblNowAngle(0). The status label is refreshed explicitly so the busy text paints
        ' before the synchronous redraw starts.
        lblStatus.Text = "処理中..."
        StatusBar.Refresh()
        Me.NormalDraw(Nothing, m_OriginImage(0).Width, m_OriginImage(0).Height, True)
        lblStatus.Text = ""
        StatusBar.Refresh()
    End Sub

    ''' <summary>
    ''' Works in two modes. With blnOutputFlg True it creates a new m_Image(0) the size of the
    ''' rotated box and draws the source into it at the TurnCalc points. With False it sizes
    ''' picWorkingImage to the box and stretches the already-rendered m_Image(0) onto the screen
    ''' Graphics that Paint passed in.
    ''' </summary>
    Private Sub NormalDraw(ByVal Gr As Graphics, ByRef intWidth As Integer, ByRef intHigh As Integer, ByVal blnOutputFlg As Boolean)
        Dim intMinRectW As Integer
        Dim intMinRectH As Integer

        '回転角を加味したベース枠サイズを取得し、描画開始点とベース枠による座標を保持
        Dim RectPoint() As PointF
        RectPoint = Me.TurnCalc(Me.m_dblNowAngle(0), intWidth, intHigh, intMinRectW, intMinRectH)

        'インスタンスを描画可能領域より大きくとっていた場合、格子に合わせて縮小する

        '画像格納用インスタンスを生成(格子にスナップさせる)
        If blnOutputFlg = False Then
            ' Only the on-screen path checks the room available, which is the control height less
            ' the visible toolbar and status bar. When the box does not fit, width and height are
            ' recomputed from the control size and TurnCalc runs again.
            Dim intToolCtrlHigh As Integer = Me.Height
            If Me.ToolBar.Visible Then intToolCtrlHigh = intToolCtrlHigh - Me.ToolBar.Height
            If Me.StatusBar.Visible Then intToolCtrlHigh = intToolCtrlHigh - Me.StatusBar.Height
            If Not (intMinRectW <= Me.Width) OrElse Not (intMinRectH <= intToolCtrlHigh) Then
                ' 幅優先
                If Me.Width > intToolCtrlHigh Then
                    intWidth = Me.Width
                    intHigh = CInt((Me.Width / Me.Height) * Me.Width)
                    RectPoint = Me.TurnCalc(Me.m_dblNowAngle(0), intWidth, intHigh, intMinRectW, intMinRectH)
                    '高さ優先
                Else
                    intHigh = CInt((Me.Width / Me.Height) * Me.Width)
                    intWidth = CInt((intHigh / Me.Width) * intHigh)
                    RectPoint = Me.TurnCalc(Me.m_dblNowAngle(0), intWidth, intHigh, intMinRectW, intMinRectH)
                End If
            End If
        End If

        If blnOutputFlg Then
            ' Index 0 is replaced by a bitmap sized to the rotated box; the saved copies at higher
            ' indices are left alone.
            Me.m_Image(0) = New Bitmap(intMinRectW, intMinRectH)
            Gr = Graphics.FromImage(m_Image(0))
            Gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        Else
            Me.picWorkingImage.Width = intMinRectW
            Me.picWorkingImage.Height = intMinRectH
        End If

        '-----元画像コピー------
        Using brBack As New SolidBrush(Me.m_ImageBackColor)
            ' The background color fills the corners that the rotated picture leaves uncovered.
            Gr.FillRectangle(brBack, 0, 0, intMinRectW, intMinRectH)
        End Using
        If blnOutputFlg Then
            ' DrawImage with three points maps the source's top-left, top-right and bottom-left
            ' corners onto them, which rotates and scales the picture in one call.
            Gr.DrawImage(m_OriginImage(0), RectPoint)
            ' Only the Graphics created here is disposed; the on-screen Graphics belongs to the
            ' Paint event.
            Gr.Dispose()
        Else
            ' On screen the already-rotated bitmap is only stretched to the box; no rotation
            ' happens here.
            Gr.DrawImage(m_Image(0), 0, 0, intMinRectW, intMinRectH)
        End If
    End Sub
    '----------------------------------------------------------------------
    '保存内部処理
    '----------------------------------------------------------------------
    Private Sub SaveCore(ByVal strSaveFilePath As String, ByVal exportImageFormat As ExportImageFormat_Enum, ByVal exportSize As Size)
        Dim SaveFormat As ImageFormat
        Dim bmpExport As Bitmap
        Dim QualityParam As EncoderParameter
        Dim EncParams As EncoderParameters
        Dim JpegCodec As ImageCodecInfo

        ' The current rendered image is fitted into exportSize before encoding. The temporary
        ' bitmap is disposed in Finally, even when the save throws.
        bmpExport = Me.ResizeOutputImage(exportSize, m_Image(0))
        Try
            ' Jpeg is the fallback format for a value outside the three enum members.
            SaveFormat = ImageFormat.Jpeg
            Select Case exportImageFormat
                Case ExportImageFormat_Enum.Bitmap
                    SaveFormat = ImageFormat.Bmp
                Case ExportImageFormat_Enum.JPEG
                    SaveFormat = ImageFormat.Jpeg
                Case ExportImageFormat_Enum.PNG
                    SaveFormat = ImageFormat.Png
            End Select

            If exportImageFormat = ExportImageFormat_Enum.JPEG Then
                'JPEGエンコーダを取得し品質を指定して保存
                JpegCodec = Nothing
                ' Looks up the installed JPEG encoder by its format GUID so that a quality
                ' parameter can be passed to Save.
                For Each Codec As ImageCodecInfo In ImageCodecInfo.GetImageEncoders()
                    If Codec.FormatID = ImageFormat.Jpeg.Guid Then
                        JpegCodec = Codec
                        Exit For
                    End If
                Next
                ' The quality is the 0..100 JpegQuality value converted to Long, the value type
                ' the Quality encoder parameter takes.
                QualityParam = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CLng(m_intJpegQuality))
                EncParams = New EncoderParameters(1)
                EncParams.Param(0) = QualityParam
                bmpExport.Save(strSaveFilePath, JpegCodec, EncParams)
            Else
                bmpExport.Save(strSaveFilePath, SaveFormat)
            End If
            ' SaveEvent fires once per file written, so the overload that also writes a thumbnail
            ' raises it twice.
            OutputEventMessage(" SaveEvent(ファイル保存完了)")
            RaiseEvent SaveEvent(Me, New System.EventArgs)
        Finally
            bmpExport.Dispose()
        End Try
    End Sub
    '----------------------------------------------------------------------
    'ログ用内部処理
    '----------------------------------------------------------------------
    '配置されているフォーム名とコントロール名を取得
    Private Sub GetParentFormName()
        If m_strFormName Is Nothing OrElse m_strFormName.Equals("") Then
            Dim ParentCtrl As Control = Me.Parent
            If ParentCtrl IsNot Nothing Then
                Do Until TypeOf ParentCtrl Is Form
                    If ParentCtrl.Parent Is Nothing Then Exit Do
                    ParentCtrl = ParentCtrl.Parent
                Loop
                m_strFormName = ParentCtrl.GetType().FullName
            End If
            m_strCtrlName = Me.Name
        End If
    End Sub

    Private Sub OutputErrMessage(ByVal Ex As Exception)
    End Sub

    Private Sub OutputEventMessage(ByVal strMsg As String)
    End Sub
    '----------------------------------------------------------------------
    '操作履歴内部処理
    '----------------------------------------------------------------------
    Private Sub SaveHistory(ByVal shtKind As Short)
        ' shtKind is a bit set: 1 saves the source bitmap, 2 a copy of the rendered bitmap and 4
        ' the angle. TurnImage passes 6 and Trimming passes 7. When HistoryNum is 0, nothing is
        ' recorded.
        If m_intHistoryNum > 0 Then
            Dim NewElem As List(Of Integer)
            Dim i As Integer
            Dim intImageDel As Integer
            Dim intAngleDel As Integer
            Dim intOriginDel As Integer

            '既存の履歴の参照位置をずらす
            If m_WorkingElem.Count > 0 Then
                ' Older steps move one place further back only in the lists that receive a new
                ' entry now. The base entry at position 0 is skipped.
                For i = 1 To m_WorkingElem.Count - 1
                    If (shtKind And 1) <> 0 Then
                        m_WorkingElem(i)(cOriginElem) += 1
                    End If
                    If (shtKind And 2) <> 0 Then
                        m_WorkingElem(i)(cImageElem) += 1
                    End If
                    If (shtKind And 4) <> 0 Then
                        m_WorkingElem(i)(cTurnElem) += 1
                    End If
                Next
            End If

            ' The new triple holds 1 for each saved list, meaning its saved value sits at index 1
            ' of that list after the inserts below.
            NewElem = New List(Of Integer)
            If (shtKind And 1) <> 0 Then
                NewElem.Add(1)
            Else
                NewElem.Add(0)
            End If
            If (shtKind And 2) <> 0 Then
                NewElem.Add(1)
            Else
                NewElem.Add(0)
            End If
            If (shtKind And 4) <> 0 Then
                NewElem.Add(1)
            Else
                NewElem.Add(0)
            End If
            ' Inserting at position 1 keeps the base at 0 and puts the newest step first, which is
            ' the one BackHistory reads.
            m_WorkingElem.Insert(1, NewElem)

            If (shtKind And 1) <> 0 Then
                ' The source bitmap is stored by reference, not copied. Trimming then assigns a
                ' new bitmap to index 0, so index 1 keeps the earlier one.
                m_OriginImage.Insert(1, m_OriginImage(0))
            End If
            If (shtKind And 2) <> 0 Then
                ' The rendered bitmap is copied, because OutputDraw replaces index 0 after every
                ' change.
                m_Image.Insert(1, New Bitmap(m_Image(0)))
            End If
            If (shtKind And 4) <> 0 Then
                m_dblNowAngle.Insert(1, m_dblNowAngle(0))
            End If

            '履歴数を超えた分を削除する
            If m_WorkingElem.Count > m_intHistoryNum Then
                ' Once more than HistoryNum triples exist, the triple at position HistoryNum gives
                ' the last index each list still needs, and everything after that index is
                ' dropped. For example, with HistoryNum 1 a second turn leaves three images and
                ' three angles with triple 0,1,1 at position 1, so index 2 of each list is
                ' removed.
                intOriginDel = m_WorkingElem(m_intHistoryNum)(cOriginElem) + 1
                If m_OriginImage.Count >= intOriginDel Then
                    m_OriginImage.RemoveRange(intOriginDel, m_OriginImage.Count - intOriginDel)
                End If
                intImageDel = m_WorkingElem(m_intHistoryNum)(cImageElem) + 1
                If m_Image.Count >= intImageDel Then
                    m_Image.RemoveRange(intImageDel, m_Image.Count - intImageDel)
                End If
                intAngleDel = m_WorkingElem(m_intHistoryNum)(cTurnElem) + 1
                If m_dblNowAngle.Count >= intImageDel Then
                    m_dblNowAngle.RemoveRange(intAngleDel, m_dblNowAngle.Count - intAngleDel)
                End If
                ' The triple list is cut to the base plus HistoryNum steps.
                If m_WorkingElem.Count > m_intHistoryNum + 1 Then
                    m_WorkingElem.RemoveRange(m_intHistoryNum + 1, m_WorkingElem.Count - (m_intHistoryNum + 1))
                End If
            End If
            btnBack.Enabled = True
        End If
    End Sub
    '----------------------------------------------------------------------
    'イメージ初期化内部処理
    '----------------------------------------------------------------------
    ''' <summary>
    ''' 新しいイメージを処理元とし、回転角・操作履歴・選択範囲を初期化して描画する。
    ''' bmpImg はそのまま保持するので、呼出元で複製したものを渡すこと。
    ''' </summary>
    Private Sub InitNewImage(ByVal bmpImg As Bitmap)
        Dim BaseElem As List(Of Integer)

        ' 処理元イメージ・描画後イメージ・回転角(いずれも0番目が現在の状態)
        m_OriginImage = New List(Of Bitmap)
        m_OriginImage.Add(bmpImg)
        m_Image = New List(Of Bitmap)
        ' Index 0 starts as Nothing and is filled by OutputDraw further down. The size label reads
        ' it afterwards, so OutputDraw must run before that line.
        m_Image.Add(Nothing)
        m_dblNowAngle = New List(Of Double)
        m_dblNowAngle.Add(0)

        ' 操作履歴(0番目は基準。参照位置はすべて現在の状態)
        BaseElem = New List(Of Integer)
        BaseElem.Add(0)     '処理元イメージ
        BaseElem.Add(0)     '描画後イメージ
        BaseElem.Add(0)     '回転角
        m_WorkingElem = New List(Of List(Of Integer))
        m_WorkingElem.Add(BaseElem)
        m_intNowWorking = 0

        ' 選択範囲を解除
        Me.ResetSelectRange()
        m_NowToolMode = NowToolMode_Enum.None

        ' 描画後イメージ(m_Image(0))を作成
        Me.OutputDraw()

        ' ボタンの使用可否
        Me.btnClearImage.Enabled = True
        ' A freshly loaded image has no step to undo.
        Me.btnBack.Enabled = False
        Me.btnLeftTurn.Enabled = True
        Me.btnRightTurn.Enabled = True
        Me.btnSelectRange.Enabled = True

        Me.lblImageSize.Text = m_Image(0).Width.ToString & "x" & m_Image(0).Height.ToString
        Me.lblPointerLocatin.Text = "---x---"
        Me.picWorkingImage.Refresh()
        OutputEventMessage("NewImageEvent(新たなイメージを読み込んだ)")
        RaiseEvent NewImageEvent(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' 選択範囲を未指定(-1,-1)に戻し、範囲指定モードを終える。イベントは発生させない。
    ''' </summary>
    Private Sub ResetSelectRange()
        m_SelectRange_StartPx = New Point(-1, -1)
        m_SelectRange = New Point(-1, -1)
        ' ClearImage calls this while the lists still exist, so here the mode becomes None, and
        ' ClearImage then sets NoImage itself after dropping the lists.
        If m_Image Is Nothing Then
            m_NowToolMode = NowToolMode_Enum.NoImage
        Else
            m_NowToolMode = NowToolMode_Enum.None
        End If
        Me.btnSelectRange.Checked = False
        Me.btnCanselSelectRange.Enabled = False
        Me.btnTrimming.Enabled = False
        Me.picWorkingImage.Cursor = Cursors.Default
    End Sub
#End Region

#Region "公開メソッド"
    '-------------------------------------------------------------------------------
    '公開メソッド
    '-------------------------------------------------------------------------------
    '画像ファイルを開く
    Public Function OpenImageFile() As Boolean
        Dim dlgResult As DialogResult
        Dim Decoders() As ImageCodecInfo
        Dim dlgOpen As OpenFileDialog = Nothing
        Dim strFilter As String
        Dim i As Integer
        Dim bmpImg As Bitmap
        Dim intFileNameLen As Integer
        Try
            ' Builds the filter from each installed decoder's extension list, joined with
            ' semicolons and used both as the visible label and as the match pattern.
            Decoders = ImageCodecInfo.GetImageDecoders()
            strFilter = ""
            For i = 0 To UBound(Decoders, 1)
                strFilter = strFilter & Decoders(i).FilenameExtension & ";"
            Next
            dlgOpen = New OpenFileDialog
            dlgOpen.InitialDirectory = m_strInitialDirectory
            dlgOpen.Filter = "画像ファイル(" & strFilter & ")|" & strFilter
            dlgOpen.Title = "画像ファイルを開く"
            ' RestoreDirectory restores the process's current folder after the dialog closes. The
            ' folder to reopen is kept separately in m_strInitialDirectory.
            dlgOpen.RestoreDirectory = True
            dlgResult = dlgOpen.ShowDialog()
            If dlgResult = DialogResult.OK Then
                ' The chosen file's folder becomes the next initial folder only when
                ' MemoryOpenImageDirecotry is True.
                If m_blnSaveDirecotry Then
                    m_strInitialDirectory = System.IO.Path.GetDirectoryName(dlgOpen.FileName)
                End If
                lblStatus.Text = "読込中..."
                StatusBar.Refresh()
                bmpImg = New Bitmap(dlgOpen.FileName)
                Me.InitNewImage(bmpImg)
                lblStatus.Text = ""
                ' Names longer than 10 characters are shown as their first 10 characters plus
                ' "...", and the tooltip carries the full path in both branches.
                intFileNameLen = System.IO.Path.GetFileName(dlgOpen.FileName).Length
                If intFileNameLen > 10 Then
                    lblFilePath.ToolTipText = "処理中のファイル:" & dlgOpen.FileName
                    lblFilePath.Text = System.IO.Path.GetFileName(dlgOpen.FileName).Substring(0, 10) & "..."
                Else
                    lblFilePath.ToolTipText = "処理中のファイル:" & dlgOpen.FileName
                    lblFilePath.Text = System.IO.Path.GetFileName(dlgOpen.FileName)
                End If
                StatusBar.Refresh()
            Else
                ' Cancelling the dialog returns False and leaves the current image and history
                ' untouched.
                Return False
            End If
            Return True
        Catch ex As Exception
            OutputErrMessage(ex)
            lblStatus.Text = "読込に失敗"
            Throw New ApplicationException(ex.Message, ex)
        Finally
            ' The dialog is disposed on every path, including the one that rethrows.
            If dlgOpen IsNot Nothing Then dlgOpen.Dispose()
        End Try
    End Function

    '元に戻す
    Public Function BackHistory() As Boolean
        Dim i As Integer
        Try
            ' Undo needs at least one step beyond the base; otherwise the method returns False and
            ' changes nothing.
            If m_WorkingElem.Count > 1 Then
                ' For each list whose saved entry sits at index 1, the current entry at index 0 is
                ' dropped so the saved one becomes current, and every step's offset into that list
                ' moves one place closer. For example, after one right turn the triple 0,1,1 drops
                ' the turned image and angle, leaving angle 0.
                If m_WorkingElem(1)(cOriginElem) = 1 Then
                    m_OriginImage.RemoveAt(0)
                    For i = 1 To m_WorkingElem.Count - 1
                        m_WorkingElem(i)(cOriginElem) -= 1
                    Next
                End If
                If m_WorkingElem(1)(cImageElem) = 1 Then
                    m_Image.RemoveAt(0)
                    For i = 1 To m_WorkingElem.Count - 1
                        m_WorkingElem(i)(cImageElem) -= 1
                    Next
                End If
                If m_WorkingElem(1)(cTurnElem) = 1 Then
                    m_dblNowAngle.RemoveAt(0)
                    For i = 1 To m_WorkingElem.Count - 1
                        m_WorkingElem(i)(cTurnElem) -= 1
                    Next
                End If
                ' Removing position 0 discards the old base; the former step 1, whose offsets are
                ' now 0, becomes the new base.
                m_WorkingElem.RemoveAt(0)
                If m_WorkingElem.Count <= 1 Then
                    btnBack.Enabled = False
                End If
                ' m_Image(0) is rebuilt from the restored source and angle rather than shown from
                ' the saved copy.
                Me.OutputDraw()
                Me.picWorkingImage.Refresh()
                Me.lblImageSize.Text = m_Image(0).Width.ToString & "x" & m_Image(0).Height.ToString
                OutputEventMessage("BackHistroyEvent(戻る機能で戻った)")
                RaiseEvent BackHistroyEvent(Me, New System.EventArgs)
            Else
                Return False
            End If
            Return True
        Catch ex As Exception
            OutputErrMessage(ex)
            Throw New ApplicationException(ex.Message, ex)
        End Try
    End Function

    '指定角度で回転
    Public Sub TurnImage(ByVal TurnAngle As Double)
        Try
            ' Steps beyond ±180 are rejected before any history is saved.
            If TurnAngle > 180 OrElse TurnAngle < -180 Then
                Throw New ApplicationException("角度の値が不正です。")
            End If
            ' Flag 6 saves the rendered image and the angle but not the source, since a rotation
            ' leaves the source bitmap unchanged.
            Me.SaveHistory(6S)
            ' The sum is wrapped back into -180..180. For example, 150 + 90 = 240 becomes -120,
            ' and -150 - 90 = -240 becomes 120.
            If m_dblNowAngle(0) + TurnAngle > 180 Then
                m_dblNowAngle(0) = m_dblNowAngle(0) + TurnAngle - 360
            ElseIf m_dblNowAngle(0) + TurnAngle < -180 Then
                m_dblNowAngle(0) = m_dblNowAngle(0) + TurnAngle + 360
            Else
                m_dblNowAngle(0) += TurnAngle
            End If
            Me.OutputDraw()
            Me.picWorkingImage.Refresh()
            Me.lblImageSize.Text = m_Image(0).Width.ToString & "x" & m_Image(0).Height.ToString
            OutputEventMessage("ImageTurnEvent(イメージが" & TurnAngle.ToString & "°回転された)")
            RaiseEvent ImageTurnEvent(Me, New System.EventArgs)
        Catch ex As Exception
            OutputErrMessage(ex)
            lblStatus.Text = "回転に失敗"
            Throw New ApplicationException(ex.Message, ex)
        End Try
    End Sub

    '選択範囲の指定開始
    Public Sub SelectRangeStart()
        ' Only arms the mode. The start point is taken by the next left MouseDown, which checks
        ' that the select button is shown as checked.
        Try
            m_NowToolMode = NowToolMode_Enum.SelectRange
            btnSelectRange.Checked = True
            btnCanselSelectRange.Enabled = True
            picWorkingImage.Cursor = Cursors.Cross
        Catch ex As Exception
            OutputErrMessage(ex)
            Throw New ApplicationException(ex.Message, ex)
        End Try
    End Sub

    '保存
    Public Sub Save(ByVal strSaveFilePath As String, ByVal exportImageFormat As ExportImageFormat_Enum)
        Try
            ' m_Image is Nothing only while no image is loaded.
            If m_Image Is Nothing Then
                Throw New ApplicationException("保存対象のイメージオブジェクトがありません。")
            End If
            Me.SaveCore(strSaveFilePath, exportImageFormat, m_ExportImagePixelSize)
        Catch ex As Exception
            OutputErrMessage(ex)
            lblStatus.Text = "保存に失敗"
            Throw New ApplicationException(ex.Message, ex)
        End Try
    End Sub

    '保存(サムネイルも保存)
    Public Sub Save(ByVal strSaveFilePath As String, ByVal ExportImageFormat As ExportImageFormat_Enum, ByVal strThumbnailFilePath As String)
        Try
            If m_Image Is Nothing Then
                Throw New ApplicationException("保存対象のイメージオブジェクトがありません。")
            End If
            Me.SaveCore(strSaveFilePath, ExportImageFormat, m_ExportImagePixelSize)
            ' The thumbnail is fitted into 128x96 and written in the same format. If the main save
            ' throws, no thumbnail is written.
            Me.SaveCore(strThumbnailFilePath, ExportImageFormat, New Size(csQCIF_W, csQCIF_H))
        Catch ex As Exception
            OutputErrMessage(ex)
            lblStatus.Text = "保存に失敗"
            Throw New ApplicationException(ex.Message, ex)
        End Try
    End Sub

    'トリミング
    Public Sub Trimming()
        Dim dblRateH As Double
        Dim dblRateW As Double
        Dim grTrim As Graphics
        Dim bmpTrim As Bitmap
        Dim TrimRect As Rectangle
        Try
            ' Runs only for a selection with a non-negative corner and a positive size; otherwise
            ' it returns without saving history or raising an event.
            If m_SelectRange_StartPx.X >= 0 AndAlso m_SelectRange_StartPx.Y >= 0 AndAlso m_SelectRange.X > 0 AndAlso m_SelectRange.Y > 0 Then
                ' Flag 7 saves the source, the rendered image and the angle, because trimming
                ' replaces the source and resets the angle.
                Me.SaveHistory(7S)
                ' Scales picture-box coordinates to rendered-bitmap pixels. For example, a
                ' 1000x750 bitmap shown at 500x375 gives a factor of 2, so a selection at (50,40)
                ' sized 100x80 cuts the rectangle (100,80,200,160).
                dblRateW = m_Image(0).Width / picWorkingImage.Width
                dblRateH = m_Image(0).Height / picWorkingImage.Height
                TrimRect = New Rectangle(CInt(m_SelectRange_StartPx.X * dblRateW), CInt(m_SelectRange_StartPx.Y * dblRateH), CInt(m_SelectRange.X * dblRateW), CInt(m_SelectRange.Y * dblRateH))
                bmpTrim = New Bitmap(TrimRect.Width, TrimRect.Height)
                grTrim = Graphics.FromImage(bmpTrim)
                ' The TrimRect part of the rendered, already-rotated bitmap is copied 1:1 into the
                ' new bitmap.
                grTrim.DrawImage(m_Image(0), 0, 0, TrimRect, GraphicsUnit.Pixel)
                grTrim.Dispose()
                ' The cut becomes the new source and the angle returns to 0, because the rotation
                ' is now part of the pixels.
                m_OriginImage(0) = bmpTrim
                m_dblNowAngle(0) = 0
                ' CanselSelectRange raises SelectRangeCanselEvent before TrimmingEvent is raised
                ' below.
                Me.CanselSelectRange()
                Me.OutputDraw()
                Me.picWorkingImage.Refresh()
                Me.lblImageSize.Text = m_Image(0).Width.ToString & "x" & m_Image(0).Height.ToString
                OutputEventMessage("TrimmingEvent(トリミングされた)")
                RaiseEvent TrimmingEvent(Me, New System.EventArgs)
            End If
        Catch ex As Exception
            OutputErrMessage(ex)
            lblStatus.Text = "トリミングに失敗"
            Throw New ApplicationException(ex.Message, ex)
        End Try
    End Sub

    '画像をクリア
    Public Sub ClearImage()
        Try
            ' 選択範囲・履歴・イメージをすべて破棄して画像なしの状態に戻す
            Me.ResetSelectRange()
            If m_Image IsNot Nothing Then
                ' 描画後イメージはコントロール内だけで使う複製なので破棄する
                ' (処理元イメージは OriginImage プロパティで呼出元に渡している場合があるので破棄しない)
                For Each bmpImage As Bitmap In m_Image
                    If bmpImage IsNot Nothing Then bmpImage.Dispose()
                Next
            End If
            ' With the lists set to Nothing, Paint exits early and the mouse handlers skip their
            ' work until a new image is loaded.
            m_OriginImage = Nothing
            m_Image = Nothing
            m_dblNowAngle = Nothing
            m_WorkingElem = Nothing
            m_intNowWorking = 0
            m_NowToolMode = NowToolMode_Enum.NoImage

            ' ボタンの使用可否・ステータス表示を初期状態に戻す
            Me.btnClearImage.Enabled = False
            Me.btnBack.Enabled = False
            Me.btnLeftTurn.Enabled = False
            Me.btnRightTurn.Enabled = False
            Me.btnSelectRange.Enabled = False
            Me.lblStatus.Text = ""
            Me.lblFilePath.ToolTipText = ""
            Me.lblFilePath.Text = ""
            Me.lblImageSize.Text = "---x---"
            Me.lblPointerLocatin.Text = "---x---"
            Me.picWorkingImage.Refresh()
            OutputEventMessage("ClearImageEvent(編集中のイメージをクリアした)")
            RaiseEvent ClearImageEvent(Me, New System.EventArgs)
        Catch ex As Exception
            OutputErrMessage(ex)
            lblStatus.Text = "クリアに失敗"
            Throw New ApplicationException(ex.Message, ex)
        End Try
    End Sub

    '選択範囲の解除
    Public Sub CanselSelectRange()
        Try
            ' SelectRangeCanselEvent is raised even when no range was set.
            Me.ResetSelectRange()
            Me.picWorkingImage.Refresh()
            OutputEventMessage("SelectRangeCanselEvent(選択範囲が解除された)")
            RaiseEvent SelectRangeCanselEvent(Me, New System.EventArgs)
        Catch ex As Exception
            OutputErrMessage(ex)
            Throw New ApplicationException(ex.Message, ex)
        End Try
    End Sub
#End Region

#Region "イベントプロシージャ"
    '-------------------------------------------------------------------------------
    'イベントプロシージャ
    '***********************************
    '**** 【イベントプロシージャの流れ】 *****
    '***********************************
    '選択範囲開始位置の座標取得…　マウスクリック(MouseDown)
    '選択範囲サイズの座標取得…　マウス移動(MouseMove)
    '選択範囲座標確定…　マウスクリック解除(MouseUp)
    '-------------------------------------------------------------------------------
#Region "<共通コード>Namespace内にある全てのコントロールの共通処理"
    ''' <summary>
    ''' The constructor calls this directly, not through a Load event. It sets the turn captions
    ''' from the current angle setting and disables every tool until an image is loaded.
    ''' </summary>
    Private Sub PrinovioImageRetouch_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.btnRightTurn.ToolTipText = "右に" & Me.m_intTurnBtnAngle.ToString & "°回転"
        Me.btnLeftTurn.ToolTipText = "左に" & Me.m_intTurnBtnAngle.ToString & "°回転"
        Me.btnRightTurn.Text = "右に" & Me.m_intTurnBtnAngle.ToString & "°回転"
        Me.btnLeftTurn.Text = "左に" & Me.m_intTurnBtnAngle.ToString & "°回転"
        '初期状態の設定
        Me.btnClearImage.Enabled = False
        Me.btnBack.Enabled = False
        Me.btnLeftTurn.Enabled = False
        Me.btnRightTurn.Enabled = False
        Me.btnSelectRange.Enabled = False
        Me.btnCanselSelectRange.Enabled = False
        Me.btnTrimming.Enabled = False
        Me.lblStatus.Text = ""
        Me.lblFilePath.ToolTipText = ""
        Me.lblFilePath.Text = ""
        Me.lblImageSize.Text = "---x---"
        Me.lblPointerLocatin.Text = "---x---"

        '画像表示の高速化+フリッカー防止
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)

    End Sub
#End Region

#Region "<ボタン>ボタンイベント"
    '----------------------------------------------------------------------
    'ボタンイベント
    '----------------------------------------------------------------------
    'イメージオープン
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' Each button handler swallows the ApplicationException the public method throws. Whatever
        ' status text that method set before rethrowing is the only visible trace.
        Try
            Me.OpenImageFile()
        Catch ex As Exception
        End Try
    End Sub
    '画像をクリア
    Private Sub btnClearImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearImage.Click
        Try
            Me.ClearImage()
        Catch ex As Exception
        End Try
    End Sub
    '元に戻す
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Try
            Me.BackHistory()
        Catch ex As Exception
        End Try
    End Sub
    '左に90度
    Private Sub btnLeftTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeftTurn.Click
        Try
            ' The turn buttons pass ±TurnBtnAngle. That value is kept within 0..180, so
            ' TurnImage's range check accepts it.
            Me.TurnImage(-m_intTurnBtnAngle)
        Catch ex As Exception
        End Try
    End Sub
    '右に90度
    Private Sub btnRightTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRightTurn.Click
        Try
            Me.TurnImage(m_intTurnBtnAngle)
        Catch ex As Exception
        End Try
    End Sub
    '選択範囲指定
    Private Sub btnSelectRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectRange.Click
        Try
            Me.SelectRangeStart()
        Catch ex As Exception
        End Try
    End Sub
    '範囲選択キャンセル
    Private Sub btnCanselSelectRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCanselSelectRange.Click
        Try
            Me.CanselSelectRange()
        Catch ex As Exception
        End Try
    End Sub
    'トリミング
    Private Sub btnTrimming_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrimming.Click
        Try
            Me.Trimming()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "<描画>描画関連イベント"
    '----------------------------------------------------------------------
    '描画関連イベント
    '----------------------------------------------------------------------
    '------------------イメージ描画------------------
    Private Sub picWorkingImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picWorkingImage.Paint
        Try
            ' Fits the picture to the control width first, then to the height left by the visible
            ' bars. For example, a 600-wide control showing a 1200x900 source starts at 600x450.
            ' When neither bar is visible, no height limit is applied.
            If m_OriginImage Is Nothing Then : Exit Sub : End If
            Dim CanvasGr As System.Drawing.Graphics
            Dim pn As Pen
            Dim intWidth As Integer
            Dim intHigh As Integer
            '描画画像がコントロール内に収まるよう調整
            intWidth = Me.Width
            intHigh = CInt((Me.Width / m_OriginImage(0).Width) * m_OriginImage(0).Height)
            If StatusBar.Visible Then intHigh = intHigh - StatusBar.Height
            If ToolBar.Visible AndAlso Not StatusBar.Visible Then
                'ステータスバーなしでツールバーのみ
                If intHigh > Me.Height - ToolBar.Height Then
                    'オーバーしている場合、は高さ基準でリサイズ
                    intHigh = Me.Height - ToolBar.Height
                    intWidth = CInt(((Me.Height - ToolBar.Height) / m_OriginImage(0).Height) * m_OriginImage(0).Width)
                End If
            ElseIf Not ToolBarVisible AndAlso StatusBar.Visible Then
                'ツールバーなしでステータスバーのみ
                If intHigh > Me.Height - StatusBar.Height Then
                    'オーバーしている場合、は高さ基準でリサイズ
                    intHigh = Me.Height - StatusBar.Height
                    intWidth = CInt(((Me.Height - StatusBar.Height) / m_OriginImage(0).Height) * m_OriginImage(0).Width)
                End If
            ElseIf ToolBar.Visible AndAlso StatusBar.Visible Then
                'ツールバーとステータスバーの両方
                If intHigh > Me.Height - ToolBar.Height - StatusBar.Height Then
                    'オーバーしている場合、は高さ基準でリサイズ
                    intHigh = Me.Height - ToolBar.Height - StatusBar.Height
                    intWidth = CInt(((Me.Height - ToolBar.Height - StatusBar.Height) / m_OriginImage(0).Height) * m_OriginImage(0).Width)
                End If
            End If

            'インスタンスを描画可能領域より大きくとっていた場合、格子に合わせて縮小する
            If intWidth > m_Image(0).Width AndAlso intHigh > m_Image(0).Height Then
                'インスタンスのサイズからベース枠サイズを取得
                Me.TurnCalc(Me.m_dblNowAngle(0), m_Image(0).Width, m_Image(0).Height, intWidth, intHigh)
            End If

            ' Places the picture box directly under the toolbar when the toolbar is shown,
            ' otherwise at the top-left corner.
            If ToolBar.Visible Then
                Me.picWorkingImage.Location = New Point(0, Me.ToolBar.Height)
            Else
                Me.picWorkingImage.Location = New Point(0, 0)
            End If

            CanvasGr = e.Graphics
            '描画
            Me.NormalDraw(CanvasGr, intWidth, intHigh, False)
            ' A solid white outline overdrawn with gray dash-dot strokes gives the picture a
            ' two-tone frame.
            pn = New Pen(Color.White, 1)
            CanvasGr.DrawRectangle(pn, 0, 0, Me.picWorkingImage.Size.Width - 1, Me.picWorkingImage.Size.Height - 1)
            pn.Color = Color.Gray
            pn.DashStyle = Drawing2D.DashStyle.DashDot
            CanvasGr.DrawRectangle(pn, 0, 0, Me.picWorkingImage.Size.Width - 1, Me.picWorkingImage.Size.Height - 1)
            '------------------選択範囲描画------------------
            If Me.m_NowToolMode = NowToolMode_Enum.SelectRangeSettingNow OrElse Me.m_NowToolMode = NowToolMode_Enum.SelectRangeSettingComplete Then
                ' Point.IsEmpty is true only at 0,0, so a zero-length drag, or a range starting
                ' exactly at the corner, is not drawn.
                If Not Me.m_SelectRange.IsEmpty AndAlso Not Me.m_SelectRange_StartPx.IsEmpty Then

                    Dim SelectRangeParam() As Point
                    ' The range is recomputed on every paint, so a drag in progress shows already
                    ' normalized and ratio-fitted.
                    SelectRangeParam = Me.SelectRangeStartPointCalc()

                    pn.Color = Color.White
                    pn.DashStyle = Drawing2D.DashStyle.Solid
                    ' The range is shown as a translucent yellow fill, then a solid white outline
                    ' overdrawn with black dashes.
                    Using brSelect As New SolidBrush(Color.FromArgb(100, Color.Yellow))
                        CanvasGr.FillRectangle(brSelect, SelectRangeParam(0).X, SelectRangeParam(0).Y, SelectRangeParam(1).X, SelectRangeParam(1).Y)
                    End Using
                    CanvasGr.DrawRectangle(pn, SelectRangeParam(0).X, SelectRangeParam(0).Y, SelectRangeParam(1).X, SelectRangeParam(1).Y)
                    pn.Color = Color.Black
                    pn.DashStyle = Drawing2D.DashStyle.Dash
                    CanvasGr.DrawRectangle(pn, SelectRangeParam(0).X, SelectRangeParam(0).Y, SelectRangeParam(1).X, SelectRangeParam(1).Y)
                End If
            End If
            pn.Dispose()
        Catch ex As Exception
            OutputErrMessage(ex)
            Me.lblStatus.Text = "描画に失敗"
        End Try
    End Sub

    Private Sub picWorkingImage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWorkingImage.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.m_Image Is Nothing Then
                ' A press starts a range only while the select button is checked. The button stays
                ' checked after MouseUp, so a later press starts a new range from this point.
                If Me.btnSelectRange.Checked Then
                    Me.m_SelectRange_StartPx = e.Location
                    Me.m_NowToolMode = NowToolMode_Enum.SelectRangeSettingNow
                End If
            End If
        Catch ex As Exception
            OutputErrMessage(ex)
        End Try
    End Sub

    Private Sub picWorkingImage_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWorkingImage.MouseMove
        Dim PointerLocatin As New Point
        Try
            'ポインタ座標表示
            If Not Me.m_Image Is Nothing AndAlso Not Me.m_Image(0) Is Nothing Then
                ' Maps the pointer from picture-box pixels to rendered-bitmap pixels. For example,
                ' x 250 on a 500-wide box showing a 1000-wide bitmap reads 500.
                PointerLocatin.X = CInt(e.X * Me.m_Image(0).Width / Me.picWorkingImage.Width)
                PointerLocatin.Y = CInt(e.Y * Me.m_Image(0).Height / Me.picWorkingImage.Height)
                Me.lblPointerLocatin.Text = PointerLocatin.X & "x" & PointerLocatin.Y
            End If

            '選択範囲指定中の場合
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.m_Image Is Nothing Then
                If Me.m_NowToolMode = NowToolMode_Enum.SelectRangeSettingNow Then
                    Dim SelectRangeDisplay As New Point
                    SelectRangeDisplay = e.Location
                    '⇒ただし通常はコントロールの外まで範囲を指定可能だが、制限範囲内とする(選択範囲を１有効範囲内とする)
                    If SelectRangeDisplay.X < 0 Then SelectRangeDisplay.X = 0
                    If SelectRangeDisplay.Y < 0 Then SelectRangeDisplay.Y = 0
                    If SelectRangeDisplay.X > picWorkingImage.Width Then SelectRangeDisplay.X = picWorkingImage.Width
                    If SelectRangeDisplay.Y > picWorkingImage.Height Then SelectRangeDisplay.Y = picWorkingImage.Height
                    ' The stored range is the clamped pointer minus the start point. For example,
                    ' start (300,200) and pointer (200,150) give (-100,-50).
                    Me.m_SelectRange = Point.Subtract(SelectRangeDisplay, CType(m_SelectRange_StartPx, Size))
                    ' The immediate repaint makes the rectangle follow the pointer during the
                    ' drag.
                    Me.picWorkingImage.Refresh()
                End If
            End If
        Catch ex As Exception
            OutputErrMessage(ex)
        End Try
    End Sub

    Private Sub picWorkingImage_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWorkingImage.MouseUp
        Try
            If Not Me.m_Image Is Nothing And Me.m_NowToolMode = NowToolMode_Enum.SelectRangeSettingNow Then
                '⇒ただし通常はコントロールの外まで範囲を指定可能だが、制限範囲内とする(選択範囲を１有効範囲内とする)
                Dim SelectRangeDisplay() As Point
                ' Normalizes the final drag into a top-left corner and a positive size, the form
                ' that Trimming and the public range properties read.
                SelectRangeDisplay = Me.SelectRangeStartPointCalc()
                Me.m_SelectRange = SelectRangeDisplay(1)
                Me.m_SelectRange_StartPx = SelectRangeDisplay(0)
                Me.m_NowToolMode = NowToolMode_Enum.SelectRangeSettingComplete
                Me.picWorkingImage.Refresh()
                ' Trimming becomes available only after a range is confirmed; ResetSelectRange
                ' disables it again.
                Me.btnTrimming.Enabled = True
                OutputEventMessage("SelectRangeDecisionEvent(選択範囲が確定)")
                RaiseEvent SelectRangeDecisionEvent(Me, New System.EventArgs)
            End If
        Catch ex As Exception
            OutputErrMessage(ex)
        End Try
    End Sub
#End Region
#End Region

End Class
