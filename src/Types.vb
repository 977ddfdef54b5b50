''' <summary>
''' CHSETTING holds one channel's acquisition settings, which mdlData writes to and reads back from
''' a file header in field order. CHSAMPLING wraps those settings with per-channel run flags, a
''' sample buffer, a sample counter, the output file name and its open writer streams.
''' </summary>
Public Structure CHSETTING

    Dim unitflg As Byte             '単位統一変数
    Dim dcf As Single                '変換定数
    Dim ClockM As Integer            'M分周
    Dim ClockN As Byte               'N1/10
    Dim rangeflg As Byte             'レンジフラグ
    Dim hpfflg As Byte               'ハイパスフィルタフラグ
    Dim TotalLen As Integer          '全取り込み長
    Dim pretrg As Integer            'プレトリガー長
    Dim trgtype As Byte              'トリガータイプ
    Dim trglevel As Single            'トリガーレベル

End Structure

Public Structure CHSAMPLING
    Dim setting As CHSETTING
    Dim devflg As Boolean 'Tu01Acc測定デバイス接続フラグ
    Dim mflg As Boolean 'サンプリングフラグ
    Dim datbuf As ArrayList 'デバイスデータバッファコレクション
    Dim datCounter As Integer '取り込み用カウンタ（サンプル）
    Dim fname As String '書込み用ファイル名
    Dim fsW As System.IO.FileStream
    Dim bw As System.IO.BinaryWriter
End Structure
