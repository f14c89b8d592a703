''' <summary>
''' Values that the help menu item (ToolStripMenuItem2_Click, kanma_serch3) sets and hands to the
''' help window (Form3).
''' </summary>
Module Module1

    Public str2A As String
    Public str2B As String
    Public str2C As String
    Public str2D As String
    Public str2E As String 'ヘルプファイルのフルパス

    Public d As Long
    Public d2 As Long
    Public d3 As Long
    Public d4 As Long

    'ヘルプファイル名
    Public rf_help_html As String = "rf_help.html"

End Module
