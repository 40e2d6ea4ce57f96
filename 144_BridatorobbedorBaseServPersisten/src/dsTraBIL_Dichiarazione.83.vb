Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_006Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount field is a pair of properties: this read/write form and a ReadOnly overload
        ''' that takes bolNegative. Visual Basic tells them apart only by the parameter list, so
        ''' both names must stay identical when renaming.
        ''' </summary>
        Public Property VarE() As Long
            Get
                ' Each accessor names bridator column twice, once for the Item lookup and once through
                ' ColumnName. When a field is added or copied, both references must point at the
                ' same column. Otherwise the base call reads one column while being given the name
                ' of another.
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.VarEColumn), Me.dtBIL_006.VarEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                ' The setter takes no sign flag, so the Long is handed to SetField exactly as the
                ' caller passes it. Amounts are whole numbers in Int64 range, with no fractional
                ' part.
                MyBase.SetField(Me.Item(Me.dtBIL_006.VarEColumn), value, Me.dtBIL_006.VarEColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload reads the same VarE column as the property above. The only difference is
        ''' the sign flag passed to GetFieldlong, so VarE() always returns the same as VarE(False).
        ''' Being ReadOnly, it offers no way to store a value with the flag applied.
        ''' </summary>
        Public ReadOnly Property VarE(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.VarEColumn), Me.dtBIL_006.VarEColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Text fields have no bolNegative overload, since GetFieldString takes no sign flag. Only
        ''' the Long amounts can be read with one.
        ''' </summary>
        Public Property IncludiDettE() As String
            Get
                Return MyBase.GetFieldString(Me.Item(Me.dtBIL_006.IncludiDettEColumn), Me.dtBIL_006.IncludiDettEColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me.Item(Me.dtBIL_006.IncludiDettEColumn), value, Me.dtBIL_006.IncludiDettEColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' TotDettE and Q_TotDettE are separate columns with their own lookups. Writing one leaves
        ''' the other as it was, and neither property derives bridator value from the other.
        ''' </summary>
        Public Property TotDettE() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.TotDettEColumn), Me.dtBIL_006.TotDettEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.TotDettEColumn), value, Me.dtBIL_006.TotDettEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotDettE(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.TotDettEColumn), Me.dtBIL_006.TotDettEColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property Q_TotDettE() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.Q_TotDettEColumn), Me.dtBIL_006.Q_TotDettEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.Q_TotDettEColumn), value, Me.dtBIL_006.Q_TotDettEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_TotDettE(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.Q_TotDettEColumn), Me.dtBIL_006.Q_TotDettEColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' CommentoE, CommentoPassivo and CommentoCO each map to their own column. Text stored
        ''' through one of them is never visible through another.
        ''' </summary>
        Public Property CommentoE() As String
            Get
                Return MyBase.GetFieldString(Me.Item(Me.dtBIL_006.CommentoEColumn), Me.dtBIL_006.CommentoEColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me.Item(Me.dtBIL_006.CommentoEColumn), value, Me.dtBIL_006.CommentoEColumn.ColumnName)
            End Set
        End Property


        Public Property CommentoPassivo() As String
            Get
                Return MyBase.GetFieldString(Me.Item(Me.dtBIL_006.CommentoPassivoColumn), Me.dtBIL_006.CommentoPassivoColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me.Item(Me.dtBIL_006.CommentoPassivoColumn), value, Me.dtBIL_006.CommentoPassivoColumn.ColumnName)
            End Set
        End Property


        Public Property CommentoCO() As String
            Get
                Return MyBase.GetFieldString(Me.Item(Me.dtBIL_006.CommentoCOColumn), Me.dtBIL_006.CommentoCOColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me.Item(Me.dtBIL_006.CommentoCOColumn), value, Me.dtBIL_006.CommentoCOColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' From here on the amounts come as 01/02 column pairs, each with an independent lookup.
        ''' For example, setting CapSoc01 to 1000 leaves CapSoc02 at whatever it held before.
        ''' </summary>
        Public Property CapSoc01() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.CapSoc01Column), Me.dtBIL_006.CapSoc01Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.CapSoc01Column), value, Me.dtBIL_006.CapSoc01Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Like every bolNegative overload in this row, it passes the caller's flag straight
        ''' through to GetFieldlong. The parameterless CapSoc01 always passes False.
        ''' </summary>
        Public ReadOnly Property CapSoc01(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.CapSoc01Column), Me.dtBIL_006.CapSoc01Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property CapSoc02() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.CapSoc02Column), Me.dtBIL_006.CapSoc02Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.CapSoc02Column), value, Me.dtBIL_006.CapSoc02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CapSoc02(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.CapSoc02Column), Me.dtBIL_006.CapSoc02Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property RisLeg01() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.RisLeg01Column), Me.dtBIL_006.RisLeg01Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.RisLeg01Column), value, Me.dtBIL_006.RisLeg01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RisLeg01(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.RisLeg01Column), Me.dtBIL_006.RisLeg01Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property RisLeg02() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.RisLeg02Column), Me.dtBIL_006.RisLeg02Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.RisLeg02Column), value, Me.dtBIL_006.RisLeg02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RisLeg02(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.RisLeg02Column), Me.dtBIL_006.RisLeg02Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property AltreRis01() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.AltreRis01Column), Me.dtBIL_006.AltreRis01Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.AltreRis01Column), value, Me.dtBIL_006.AltreRis01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreRis01(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.AltreRis01Column), Me.dtBIL_006.AltreRis01Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property AltreRis02() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.AltreRis02Column), Me.dtBIL_006.AltreRis02Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.AltreRis02Column), value, Me.dtBIL_006.AltreRis02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreRis02(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.AltreRis02Column), Me.dtBIL_006.AltreRis02Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property UtPerd01() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.UtPerd01Column), Me.dtBIL_006.UtPerd01Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.UtPerd01Column), value, Me.dtBIL_006.UtPerd01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property UtPerd01(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.UtPerd01Column), Me.dtBIL_006.UtPerd01Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property UtPerd02() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.UtPerd02Column), Me.dtBIL_006.UtPerd02Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.UtPerd02Column), value, Me.dtBIL_006.UtPerd02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property UtPerd02(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.UtPerd02Column), Me.dtBIL_006.UtPerd02Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property RisNetto01() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.RisNetto01Column), Me.dtBIL_006.RisNetto01Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.RisNetto01Column), value, Me.dtBIL_006.RisNetto01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RisNetto01(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.RisNetto01Column), Me.dtBIL_006.RisNetto01Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property RisNetto02() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.RisNetto02Column), Me.dtBIL_006.RisNetto02Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.RisNetto02Column), value, Me.dtBIL_006.RisNetto02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RisNetto02(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.RisNetto02Column), Me.dtBIL_006.RisNetto02Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' PatrNettoTer02 has no 01 counterpart in this row, unlike the other amount pairs. Code
        ''' that loops over the 01/02 pairs must treat it on bridator own.
        ''' </summary>
        Public Property PatrNettoTer02() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.PatrNettoTer02Column), Me.dtBIL_006.PatrNettoTer02Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.PatrNettoTer02Column), value, Me.dtBIL_006.PatrNettoTer02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PatrNettoTer02(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.PatrNettoTer02Column), Me.dtBIL_006.PatrNettoTer02Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Nothing in this row computes Totale01 from the component columns. Bridator getter and setter
        ''' touch only the Totale01 column, so changing CapSoc01 or RisLeg01 here does not alter the
        ''' value read back.
        ''' </summary>
        Public Property Totale01() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.Totale01Column), Me.dtBIL_006.Totale01Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.Totale01Column), value, Me.dtBIL_006.Totale01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Totale01(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.Totale01Column), Me.dtBIL_006.Totale01Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Totale02 follows the same rule as Totale01: bridator value is whatever was last stored in bridator
        ''' own column. Changing a component column does not alter it.
        ''' </summary>
        Public Property Totale02() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.Totale02Column), Me.dtBIL_006.Totale02Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.Totale02Column), value, Me.dtBIL_006.Totale02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Totale02(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.Totale02Column), Me.dtBIL_006.Totale02Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' The elimination columns are stored and read like any other amount. Their sign is kept as
        ''' stored, unless a caller asks for the bolNegative overload.
        ''' </summary>
        Public Property ElimPartCons01() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.ElimPartCons01Column), Me.dtBIL_006.ElimPartCons01Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.ElimPartCons01Column), value, Me.dtBIL_006.ElimPartCons01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ElimPartCons01(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.ElimPartCons01Column), Me.dtBIL_006.ElimPartCons01Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ElimPartCons02() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.ElimPartCons02Column), Me.dtBIL_006.ElimPartCons02Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.ElimPartCons02Column), value, Me.dtBIL_006.ElimPartCons02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ElimPartCons02(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.ElimPartCons02Column), Me.dtBIL_006.ElimPartCons02Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ElimDiffVal01() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.ElimDiffVal01Column), Me.dtBIL_006.ElimDiffVal01Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.ElimDiffVal01Column), value, Me.dtBIL_006.ElimDiffVal01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ElimDiffVal01(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.ElimDiffVal01Column), Me.dtBIL_006.ElimDiffVal01Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ElimDiffVal02() As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.ElimDiffVal02Column), Me.dtBIL_006.ElimDiffVal02Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(Me.Item(Me.dtBIL_006.ElimDiffVal02Column), value, Me.dtBIL_006.ElimDiffVal02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ElimDiffVal02(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me.Item(Me.dtBIL_006.ElimDiffVal02Column), Me.dtBIL_006.ElimDiffVal02Column.ColumnName, bolNegative)
            End Get
        End Property


    End Class


End Class
