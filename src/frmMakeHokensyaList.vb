''' <summary>
''' Two plain data holders with no logic: one carries a value string with its size, center, start
''' point, font, vertical-writing flag and a dash style for each side; the other carries an ID
''' string with a drawing-format string, position, size and font fields.
''' </summary>
Public Class clsBodyData
    Property Value As String
    Property Hight As Single
    Property Width As Single

    Property CenterX As Single
    Property CenterY As Single

    ''' <summary>
    ''' Untyped Hashtable, Nothing until assigned; this class puts no limit on its keys or values.
    ''' </summary>
    Property LineThickness As Hashtable

    Property LineStyle_Left As System.Drawing.Drawing2D.DashStyle
    Property LineStyle_Right As System.Drawing.Drawing2D.DashStyle
    Property LineStyle_Top As System.Drawing.Drawing2D.DashStyle
    Property LineStyle_Bottom As System.Drawing.Drawing2D.DashStyle

    ''' <summary>
    ''' Each side has its own Hashtable, separate from its dash style above.
    ''' </summary>
    Property LineExpVal_Left As Hashtable
    Property LineExpVal_Right As Hashtable
    Property LineExpVal_Top As Hashtable
    Property LineExpVal_Bottom As Hashtable

    Property FontName As String
    Property FontSize As Single
    Property FontStyle As System.Drawing.FontStyle
    Property VerticalWriting As Boolean

    Property StartPoint_Ver As Single
    Property StartPoint_Hor As Single

End Class

Public Class clsDataDisplayFormat

    Property ID As String
    Property DrawwingFormat As String
    Property StartPoint_Ver As Single
    Property StartPoint_Hor As Single
    Property Hight As Single
    Property Width As Single

    Property FontDisplayFormat As String

    Property CenterX As Single
    Property CenterY As Single
    Property FontName As String
    Property FontSize As Single
    Property FontStyle As System.Drawing.FontStyle

End Class
