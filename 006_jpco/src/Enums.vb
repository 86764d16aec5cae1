Option Strict Off
Option Explicit On

''' <summary>
''' Horizontal text position. The value goes into [global].textHpos and is saved as the second
''' character of Def(33) (strTextInfo.TextAlign). classGDI.drawText draws "1" centred, "2" at the
''' far end and anything else at the near end. The config.xml TEXT/HPOS default 0 is left.
''' </summary>
Public Enum CS_SETHPOS_KBN As Short
    HPOS_LEFT = 0
    HPOS_CENTER = 1
    HPOS_RIGHT = 2
End Enum

''' <summary>
''' Vertical text position. The value goes into [global].textVpos and is saved as the third
''' character of Def(33) (strTextInfo.TextValign). classGDI.drawText draws "1" centred, "2" at the
''' bottom and anything else at the top, as setTextInfo's 上側/中央/下側 (0/1/2). The config.xml
''' TEXT/VPOS default 1 is centre.
''' </summary>
Public Enum CS_SETVPOS_KBN As Short
    VPOS_TOP = 0
    VPOS_CENTER = 1
    VPOS_BOTTOM = 2
End Enum

''' <summary>
''' Column numbers of the part definition Def(column, part): type and fill. They are the same
''' numbers as the [global] TBL_ constants.
''' </summary>
Public Enum enmDefInfo_X As Integer
    ''' <summary>Type code (TBL_TYPE), four characters such as "  RC".</summary>
    defType = 0
    ''' <summary>Fill mode (TBL_FILL): "0" none, "1" solid, "2" texture image.</summary>
    defFillColor = 42
    ''' <summary>Texture file name (TBL_TEXTURE), relative to images\模様.</summary>
    defFillPath = 58
End Enum

''' <summary>
''' Column numbers of the part definition Def(column, part): fill pattern, DB name and shared
''' control key. They are the same numbers as the [global] TBL_ constants.
''' </summary>
Public Enum enmDefInfo_Y As Integer
    ''' <summary>Fill pattern (TBL_FILL_STYLE), the name of a HatchStyle.</summary>
    defFillNo = 25
    ''' <summary>DB name bound to a text or picture (TBL_DBNAME); when set, the part is selected alone.</summary>
    defName = 44
    ''' <summary>Shared control key (TBL_GROUPON); a part without one counts as -1.</summary>
    defShapeCtlNo = 43
End Enum

''' <summary>
''' pFlg of ComCsv.SetOne and SetAll: all (0) moves items as they are, back (1) keeps the item
''' that may not be moved (移動不可チェック) when moving items back.
''' </summary>
Public Enum Procs As Integer
    all = 0
    back = 1
End Enum
