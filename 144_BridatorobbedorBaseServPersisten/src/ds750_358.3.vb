Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_358
    Inherits DataSetBase

    Partial Public Class _750_358Row : Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Every accessor follows one pattern. The cell comes from Me(column), and the same
        ''' column's ColumnName is passed alongside it. When copying a block, change both references
        ''' together. Otherwise a property would read or write one column while passing another
        ''' column's name.
        ''' </summary>
        Public Property ChiaveMov As String
            Get
                Return GetFieldString(Me(dt750_358.ChiaveMovColumn), dt750_358.ChiaveMovColumn.ColumnName)
            End Get
            Set(value As String)
                ' Writes go through the base SetField with the column name, so every property in
                ' this row stores bridator value the same way, whatever bridator type.
                SetField(Me(dt750_358.ChiaveMovColumn), value, dt750_358.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property BarArt As String
            Get
                Return GetFieldString(Me(dt750_358.BarArtColumn), dt750_358.BarArtColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.BarArtColumn), value, dt750_358.BarArtColumn.ColumnName)
            End Set
        End Property

        Public Property G1_Codif As String
            Get
                Return GetFieldString(Me(dt750_358.G1_CodifColumn), dt750_358.G1_CodifColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G1_CodifColumn), value, dt750_358.G1_CodifColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Stored as Short, so only values from -32768 to 32767 can be assigned here. A wider value
        ''' has to be narrowed by the caller before it reaches this setter.
        ''' </summary>
        Public Property G1_CausaEsclStudi As Short
            Get
                Return GetFieldShort(Me(dt750_358.G1_CausaEsclStudiColumn), dt750_358.G1_CausaEsclStudiColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_358.G1_CausaEsclStudiColumn), value, dt750_358.G1_CausaEsclStudiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Amounts are Long. The parameterless form is the only read/write accessor, and plain
        ''' property access such as row.G2_RicArt85_c1 binds to it.
        ''' </summary>
        Public Property G2_RicArt85_c1 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_c1Column), dt750_358.G2_RicArt85_c1Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G2_RicArt85_c1Column), value, dt750_358.G2_RicArt85_c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload over the same column as the property above. bolNegative is passed
        ''' unchanged to GetFieldlong, which decides how a negative amount comes back. Values are
        ''' always written through the parameterless property, so this overload never changes the
        ''' row.
        ''' </summary>
        Public ReadOnly Property G2_RicArt85_c1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_c1Column), dt750_358.G2_RicArt85_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G2_RicArt85_Agrit As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_AgritColumn), dt750_358.G2_RicArt85_AgritColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G2_RicArt85_AgritColumn), value, dt750_358.G2_RicArt85_AgritColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G2_RicArt85_Agrit(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_AgritColumn), dt750_358.G2_RicArt85_AgritColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G2_RicArt85_Enotu As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_EnotuColumn), dt750_358.G2_RicArt85_EnotuColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G2_RicArt85_EnotuColumn), value, dt750_358.G2_RicArt85_EnotuColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G2_RicArt85_Enotu(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_EnotuColumn), dt750_358.G2_RicArt85_EnotuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G2_RicaviRinno As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicaviRinnoColumn), dt750_358.G2_RicaviRinnoColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G2_RicaviRinnoColumn), value, dt750_358.G2_RicaviRinnoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G2_RicaviRinno(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicaviRinnoColumn), dt750_358.G2_RicaviRinnoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G2_RicArt85_c2 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_c2Column), dt750_358.G2_RicArt85_c2Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G2_RicArt85_c2Column), value, dt750_358.G2_RicArt85_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G2_RicArt85_c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G2_RicArt85_c2Column), dt750_358.G2_RicArt85_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each amount field has this pair: a settable property and a read-only overload taking
        ''' bolNegative, both bound to one column. Adding a new amount means adding both, with the
        ''' same column in each.
        ''' </summary>
        Public Property G3_AltriRicavi As Long
            Get
                Return GetFieldlong(Me(dt750_358.G3_AltriRicaviColumn), dt750_358.G3_AltriRicaviColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G3_AltriRicaviColumn), value, dt750_358.G3_AltriRicaviColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G3_AltriRicavi(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G3_AltriRicaviColumn), dt750_358.G3_AltriRicaviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G5_AdegParStudi As Long
            Get
                Return GetFieldlong(Me(dt750_358.G5_AdegParStudiColumn), dt750_358.G5_AdegParStudiColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G5_AdegParStudiColumn), value, dt750_358.G5_AdegParStudiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G5_AdegParStudi(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G5_AdegParStudiColumn), dt750_358.G5_AdegParStudiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G5_RicNoAnnotati As Long
            Get
                Return GetFieldlong(Me(dt750_358.G5_RicNoAnnotatiColumn), dt750_358.G5_RicNoAnnotatiColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G5_RicNoAnnotatiColumn), value, dt750_358.G5_RicNoAnnotatiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G5_RicNoAnnotati(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G5_RicNoAnnotatiColumn), dt750_358.G5_RicNoAnnotatiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G6_PlusvAut_c1 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G6_PlusvAut_c1Column), dt750_358.G6_PlusvAut_c1Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G6_PlusvAut_c1Column), value, dt750_358.G6_PlusvAut_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G6_PlusvAut_c1(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G6_PlusvAut_c1Column), dt750_358.G6_PlusvAut_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G6_PlusvAut_c2 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G6_PlusvAut_c2Column), dt750_358.G6_PlusvAut_c2Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G6_PlusvAut_c2Column), value, dt750_358.G6_PlusvAut_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G6_PlusvAut_c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G6_PlusvAut_c2Column), dt750_358.G6_PlusvAut_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G7_ContrAut As Long
            Get
                Return GetFieldlong(Me(dt750_358.G7_ContrAutColumn), dt750_358.G7_ContrAutColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G7_ContrAutColumn), value, dt750_358.G7_ContrAutColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G7_ContrAut(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G7_ContrAutColumn), dt750_358.G7_ContrAutColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The G10 entries are code/value pairs keyed by a numeric suffix. Each code and each
        ''' amount has bridator own column, so setting a code never changes bridator amount and the other way
        ''' round.
        ''' </summary>
        Public Property G10_VarAumCod01 As String
            Get
                Return GetFieldString(Me(dt750_358.G10_VarAumCod01Column), dt750_358.G10_VarAumCod01Column.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G10_VarAumCod01Column), value, dt750_358.G10_VarAumCod01Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Code properties are strings with no bolNegative overload; only the Val amounts have one.
        ''' </summary>
        Public Property G10_VarAumVal01 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal01Column), dt750_358.G10_VarAumVal01Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal01Column), value, dt750_358.G10_VarAumVal01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal01(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal01Column), dt750_358.G10_VarAumVal01Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod02 As String
            Get
                Return GetFieldString(Me(dt750_358.G10_VarAumCod02Column), dt750_358.G10_VarAumCod02Column.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G10_VarAumCod02Column), value, dt750_358.G10_VarAumCod02Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal02 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal02Column), dt750_358.G10_VarAumVal02Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal02Column), value, dt750_358.G10_VarAumVal02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal02(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal02Column), dt750_358.G10_VarAumVal02Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike 01, 02, 04 and 06, code 03 has no matching Val03 property in this row. The amount
        ''' that follows it is G10_AlloggiSociali.
        ''' </summary>
        Public Property G10_VarAumCod03 As String
            Get
                Return GetFieldString(Me(dt750_358.G10_VarAumCod03Column), dt750_358.G10_VarAumCod03Column.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G10_VarAumCod03Column), value, dt750_358.G10_VarAumCod03Column.ColumnName)
            End Set
        End Property

        Public Property G10_AlloggiSociali As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_AlloggiSocialiColumn), dt750_358.G10_AlloggiSocialiColumn.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_AlloggiSocialiColumn), value, dt750_358.G10_AlloggiSocialiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_AlloggiSociali(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_AlloggiSocialiColumn), dt750_358.G10_AlloggiSocialiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod04 As String
            Get
                Return GetFieldString(Me(dt750_358.G10_VarAumCod04Column), dt750_358.G10_VarAumCod04Column.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G10_VarAumCod04Column), value, dt750_358.G10_VarAumCod04Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal04 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal04Column), dt750_358.G10_VarAumVal04Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal04Column), value, dt750_358.G10_VarAumVal04Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal04(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal04Column), dt750_358.G10_VarAumVal04Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' There is no Cod05 or Val05 here; the numbering jumps from 04 to 06. Code that walks the
        ''' suffixes must not assume an unbroken range.
        ''' </summary>
        Public Property G10_VarAumCod06 As String
            Get
                Return GetFieldString(Me(dt750_358.G10_VarAumCod06Column), dt750_358.G10_VarAumCod06Column.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_358.G10_VarAumCod06Column), value, dt750_358.G10_VarAumCod06Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal06 As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal06Column), dt750_358.G10_VarAumVal06Column.ColumnName)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal06Column), value, dt750_358.G10_VarAumVal06Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal06(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_358.G10_VarAumVal06Column), dt750_358.G10_VarAumVal06Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
