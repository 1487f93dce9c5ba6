''' <summary>
''' LineType values the importers write: 1 a product line, 2 a comment line (a section heading),
''' 8 the header of a group that has items.
''' </summary>
Public Enum LineType
    Item = 1
    Heading = 2
    Subtotal = 8
End Enum

''' <summary>
''' LineAttributes values: 0 on header lines, 10 on group and item lines.
''' </summary>
Public Enum lineAttributes
    AllowPriceAndQty = 0
    AllowPriceAndDesc = 10
End Enum
