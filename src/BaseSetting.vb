' Keeps one record of display settings both as typed private fields and as row 0 of a DataTable.
' The settings are bar position, scale, two dial values, two alpha levels, caption text, three
' colour strings, font attributes and a Rad flag. The properties read and write only the fields.
' InitData copies row 0 into the fields, and UploadData copies the fields back, so property
' changes reach Datasource only after UploadData runs. One constructor adopts a caller's table and
' loads it at once; the other builds the schema and a default row, then loads that.
Imports System.Data
Public Class BaseSetting
    ''' <summary>
    ''' Working copies of row 0's columns with the same names; nothing below keeps them in step with
    ''' the table except InitData and UploadData.
    ''' </summary>
    Private _BarX As Short
    Private _BarY As Short
    Private _ScaleBar As Short
    Private _Dial1 As Short
    Private _Dial2 As Short
    Private _alpha As Short
    Private _alpha2 As Short
    Private _ContentText As String
    Private _labcolor0 As String
    Private _labcolor1 As String
    Private _labcolor2 As String

    Private _FontSize As Short
    Private _FontName As String
    Private _FontBold As Boolean
    Private _FontItalic As Boolean
    Private _FontStrikeout As Boolean
    Private _FontUnderline As Boolean
    Private _Rad As Boolean

    ''' <summary>
    ''' Only row 0 of this table is ever read or written; when passed to New(dt) it is the caller's
    ''' own object, so the caller sees UploadData's writes.
    ''' </summary>
    Private _dt As DataTable
    ''' <summary>
    ''' Returns the backing table itself, whose row 0 lags behind property changes until UploadData
    ''' is called.
    ''' </summary>
    Public ReadOnly Property Datasource() As DataTable
        Get
            Return _dt
        End Get
    End Property

    ''' <summary>
    ''' This and every property below is a plain store with no range check, so Dial1 may be set to
    ''' any Short although the default row holds 270.
    ''' </summary>
    Public Property BarX() As Short
        Get
            Return _BarX
        End Get
        Set(ByVal Value As Short)
            _BarX = Value
        End Set
    End Property
    Public Property BarY() As Short
        Get
            Return _BarY
        End Get
        Set(ByVal Value As Short)
            _BarY = Value
        End Set
    End Property
    Public Property ScaleBar() As Short
        Get
            Return _ScaleBar
        End Get
        Set(ByVal Value As Short)
            _ScaleBar = Value
        End Set
    End Property
    Public Property Dial1() As Short
        Get
            Return _Dial1
        End Get
        Set(ByVal Value As Short)
            _Dial1 = Value
        End Set
    End Property
    Public Property Dial2() As Short
        Get
            Return _Dial2
        End Get
        Set(ByVal Value As Short)
            _Dial2 = Value
        End Set
    End Property
    Public Property alpha() As Short
        Get
            Return _alpha
        End Get
        Set(ByVal Value As Short)
            _alpha = Value
        End Set
    End Property
    Public Property alpha2() As Short
        Get
            Return _alpha2
        End Get
        Set(ByVal Value As Short)
            _alpha2 = Value
        End Set
    End Property
    Public Property ContentText() As String
        Get
            Return _ContentText
        End Get
        Set(ByVal Value As String)
            _ContentText = Value
        End Set
    End Property
    Public Property labcolor0() As String
        Get
            Return _labcolor0
        End Get
        Set(ByVal Value As String)
            _labcolor0 = Value
        End Set
    End Property
    Public Property labcolor1() As String
        Get
            Return _labcolor1
        End Get
        Set(ByVal Value As String)
            _labcolor1 = Value
        End Set
    End Property
    Public Property labcolor2() As String
        Get
            Return _labcolor2
        End Get
        Set(ByVal Value As String)
            _labcolor2 = Value
        End Set
    End Property
    Public Property FontSize() As Short
        Get
            Return _FontSize
        End Get
        Set(ByVal Value As Short)
            _FontSize = Value
        End Set
    End Property
    Public Property FontName() As String
        Get
            Return _FontName
        End Get
        Set(ByVal Value As String)
            _FontName = Value
        End Set
    End Property
    Public Property FontBold() As Boolean
        Get
            Return _FontBold
        End Get
        Set(ByVal Value As Boolean)
            _FontBold = Value
        End Set
    End Property
    Public Property FontItalic() As Boolean
        Get
            Return _FontItalic
        End Get
        Set(ByVal Value As Boolean)
            _FontItalic = Value
        End Set
    End Property
    Public Property FontStrikeout() As Boolean
        Get
            Return _FontStrikeout
        End Get
        Set(ByVal Value As Boolean)
            _FontStrikeout = Value
        End Set
    End Property
    Public Property FontUnderline() As Boolean
        Get
            Return _FontUnderline
        End Get
        Set(ByVal Value As Boolean)
            _FontUnderline = Value
        End Set
    End Property
    Public Property Rad() As Boolean
        Get
            Return _Rad
        End Get
        Set(ByVal Value As Boolean)
            _Rad = Value
        End Set
    End Property
    ''' <summary>
    ''' Writes each field into row 0 by column name; an empty table makes Rows(0) throw, and a
    ''' missing column makes Item throw at that line, after earlier columns were already written.
    ''' </summary>
    Public Sub UploadData()
        _dt.Rows(0).Item("BarX") = _BarX
        _dt.Rows(0).Item("BarY") = _BarY
        _dt.Rows(0).Item("ScaleBar") = _ScaleBar
        _dt.Rows(0).Item("Dial1") = _Dial1
        _dt.Rows(0).Item("Dial2") = _Dial2
        _dt.Rows(0).Item("alpha") = _alpha
        _dt.Rows(0).Item("alpha2") = _alpha2
        _dt.Rows(0).Item("ContentText") = _ContentText
        _dt.Rows(0).Item("labcolor0") = _labcolor0
        _dt.Rows(0).Item("labcolor1") = _labcolor1
        _dt.Rows(0).Item("labcolor2") = _labcolor2
        _dt.Rows(0).Item("FontSize") = _FontSize
        _dt.Rows(0).Item("FontName") = _FontName
        _dt.Rows(0).Item("FontBold") = _FontBold
        _dt.Rows(0).Item("FontItalic") = _FontItalic
        _dt.Rows(0).Item("FontStrikeout") = _FontStrikeout
        _dt.Rows(0).Item("FontUnderline") = _FontUnderline
        _dt.Rows(0).Item("Rad") = _Rad
    End Sub
    ''' <summary>
    ''' Fills each field from row 0 through implicit conversion from Object; a DBNull cell, or an
    ''' Int32 value such as 70000 bound for a Short field, throws at that line with the earlier
    ''' fields already changed.
    ''' </summary>
    Public Sub InitData()
        _BarX = _dt.Rows(0).Item("BarX")
        _BarY = _dt.Rows(0).Item("BarY")
        _ScaleBar = _dt.Rows(0).Item("ScaleBar")
        _Dial1 = _dt.Rows(0).Item("Dial1")
        _Dial2 = _dt.Rows(0).Item("Dial2")
        _alpha = _dt.Rows(0).Item("alpha")
        _alpha2 = _dt.Rows(0).Item("alpha2")
        _ContentText = _dt.Rows(0).Item("ContentText")
        _labcolor0 = _dt.Rows(0).Item("labcolor0")
        _labcolor1 = _dt.Rows(0).Item("labcolor1")
        _labcolor2 = _dt.Rows(0).Item("labcolor2")
        _FontSize = _dt.Rows(0).Item("FontSize")
        _FontName = _dt.Rows(0).Item("FontName")
        _FontBold = _dt.Rows(0).Item("FontBold")
        _FontItalic = _dt.Rows(0).Item("FontItalic")
        _FontStrikeout = _dt.Rows(0).Item("FontStrikeout")
        _FontUnderline = _dt.Rows(0).Item("FontUnderline")
        _Rad = _dt.Rows(0).Item("Rad")
    End Sub
    ''' <summary>
    ''' The table must already hold all eighteen columns and a first row with every cell set, since
    ''' InitData reads them immediately.
    ''' </summary>
    Public Sub New(ByVal dt As DataTable)
        _dt = dt
        InitData()
    End Sub
    ''' <summary>
    ''' Order matters here: schema first, then the default row, then InitData, so the fields and row
    ''' 0 start equal.
    ''' </summary>
    Public Sub New()
        _dt = New DataTable
        ' Int16 columns match the Short fields, so InitData converts without narrowing for
        ' in-range values.
        _dt.Columns.Add("BarX", String2Type("Int16"))
        _dt.Columns.Add("BarY", String2Type("Int16"))
        _dt.Columns.Add("ScaleBar", String2Type("Int16"))
        _dt.Columns.Add("Dial1", String2Type("Int16"))
        _dt.Columns.Add("Dial2", String2Type("Int16"))
        _dt.Columns.Add("alpha", String2Type("Int16"))
        _dt.Columns.Add("alpha2", String2Type("Int16"))
        _dt.Columns.Add("ContentText", String2Type("String"))
        _dt.Columns.Add("labcolor0", String2Type("String"))
        _dt.Columns.Add("labcolor1", String2Type("String"))
        _dt.Columns.Add("labcolor2", String2Type("String"))
        _dt.Columns.Add("FontSize", String2Type("Int16"))
        _dt.Columns.Add("FontName", String2Type("String"))
        _dt.Columns.Add("FontBold", String2Type("Boolean"))
        _dt.Columns.Add("FontItalic", String2Type("Boolean"))
        _dt.Columns.Add("FontStrikeout", String2Type("Boolean"))
        _dt.Columns.Add("FontUnderline", String2Type("Boolean"))
        _dt.Columns.Add("Rad", String2Type("Boolean"))

        ' Default values, each written into a column of the type declared above; the integer
        ' literals must fit Int16, for example 270 for the dials.
        Dim row As DataRow = _dt.NewRow
        row("BarX") = 55
        row("BarY") = 55
        row("ScaleBar") = 100
        row("Dial1") = 270
        row("Dial2") = 270
        row("alpha") = 255
        row("alpha2") = 255
        row("ContentText") = "我的圖片"
        ' Colour strings are stored as text and are not parsed or checked anywhere in this class.
        row("labcolor0") = "#ffffff"
        row("labcolor1") = "#0000ff"
        row("labcolor2") = "#ffffff"
        row("FontSize") = 18
        row("FontName") = "新細明體"
        row("FontBold") = False
        row("FontItalic") = False
        row("FontStrikeout") = False
        row("FontUnderline") = False
        row("Rad") = False
        ' The row must be in the table before InitData, which reads Rows(0).
        _dt.Rows.Add(row)
        InitData()
    End Sub

    ''' <summary>
    ''' Prefixes the name with "System." and resolves it with Type.GetType, so "Int16" gives
    ''' System.Int16; an unknown name returns Nothing rather than throwing.
    ''' </summary>
    Public Function String2Type(ByVal ShortString As String) As System.Type
        Return System.Type.GetType(String.Format("System.{0}", ShortString))
    End Function
End Class
