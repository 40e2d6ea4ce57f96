Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property CostiServiziDim() As Long
            Get
                ' Me(column) reads the Current version of the cell. On a row in the Deleted state
                ' this throws DeletedRowInaccessibleException before the helper runs. A null cell
                ' reaches GetFieldlong as DBNull.Value, so what a Long property returns for an
                ' empty cell is decided inside that helper, not here.
                Return Me.GetFieldlong(Me(dt750_040.CostiServiziDimColumn), dt750_040.CostiServiziDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' SetField gets the current cell value, the new value and the column name. The
                ' name is taken from the schema column on each call, so a renamed column changes
                ' only the string passed here, not which cell is written.
                Me.SetField(Me(dt750_040.CostiServiziDimColumn), value, dt750_040.CostiServiziDimColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB allows this parameterized ReadOnly property to share bridator name with the read-write
        ''' one. CostiServiziDim resolves to the settable version and CostiServiziDim(True) to this
        ''' one. CostiServiziDim(False) returns the same as the parameterless form, because both
        ''' pass False to the same helper. Every Long column below repeats this pair.
        ''' </summary>
        Public ReadOnly Property CostiServiziDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.CostiServiziDimColumn), dt750_040.CostiServiziDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiServizi3Dim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.CostiServizi3DimColumn), dt750_040.CostiServizi3DimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.CostiServizi3DimColumn), value, dt750_040.CostiServizi3DimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostiServizi3Dim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.CostiServizi3DimColumn), dt750_040.CostiServizi3DimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostservRfRg() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.CostservRfRgColumn), dt750_040.CostservRfRgColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.CostservRfRgColumn), value, dt750_040.CostservRfRgColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostservRfRg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.CostservRfRgColumn), dt750_040.CostservRfRgColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoImmCon() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmConColumn), dt750_040.AmmoImmConColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoImmConColumn), value, dt750_040.AmmoImmConColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoImmCon(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmConColumn), dt750_040.AmmoImmConColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoImmAltreAum() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmAltreAumColumn), dt750_040.AmmoImmAltreAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoImmAltreAumColumn), value, dt750_040.AmmoImmAltreAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoImmAltreAum(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmAltreAumColumn), dt750_040.AmmoImmAltreAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoImmAltreDim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmAltreDimColumn), dt750_040.AmmoImmAltreDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoImmAltreDimColumn), value, dt750_040.AmmoImmAltreDimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoImmAltreDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmAltreDimColumn), dt750_040.AmmoImmAltreDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoImmRFDim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmRFDimColumn), dt750_040.AmmoImmRFDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoImmRFDimColumn), value, dt750_040.AmmoImmRFDimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoImmRFDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmRFDimColumn), dt750_040.AmmoImmRFDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ContrErLegge2Cont() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2ContColumn), dt750_040.ContrErLegge2ContColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.ContrErLegge2ContColumn), value, dt750_040.ContrErLegge2ContColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ContrErLegge2Cont(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2ContColumn), dt750_040.ContrErLegge2ContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ContrErLeggeAum() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLeggeAumColumn), dt750_040.ContrErLeggeAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.ContrErLeggeAumColumn), value, dt750_040.ContrErLeggeAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ContrErLeggeAum(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLeggeAumColumn), dt750_040.ContrErLeggeAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ContrErLegge2Aum() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2AumColumn), dt750_040.ContrErLegge2AumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.ContrErLegge2AumColumn), value, dt750_040.ContrErLegge2AumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ContrErLegge2Aum(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2AumColumn), dt750_040.ContrErLegge2AumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ContrErLegge2Dim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2DimColumn), dt750_040.ContrErLegge2DimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.ContrErLegge2DimColumn), value, dt750_040.ContrErLegge2DimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ContrErLegge2Dim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2DimColumn), dt750_040.ContrErLegge2DimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoMatCon() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatConColumn), dt750_040.AmmoMatConColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoMatConColumn), value, dt750_040.AmmoMatConColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoMatCon(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatConColumn), dt750_040.AmmoMatConColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoMatAltreAum() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatAltreAumColumn), dt750_040.AmmoMatAltreAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoMatAltreAumColumn), value, dt750_040.AmmoMatAltreAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoMatAltreAum(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatAltreAumColumn), dt750_040.AmmoMatAltreAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoMatAltreDim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatAltreDimColumn), dt750_040.AmmoMatAltreDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoMatAltreDimColumn), value, dt750_040.AmmoMatAltreDimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoMatAltreDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatAltreDimColumn), dt750_040.AmmoMatAltreDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoMatRFDim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatRFDimColumn), dt750_040.AmmoMatRFDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoMatRFDimColumn), value, dt750_040.AmmoMatRFDimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoMatRFDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatRFDimColumn), dt750_040.AmmoMatRFDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The row counts use the same Long helper and also carry a Boolean overload, so they
        ''' accept the negative option exactly as the amounts do. Any caller summing counts should
        ''' read them through the parameterless form.
        ''' </summary>
        Public Property NumRighiProg() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighiProgColumn), dt750_040.NumRighiProgColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.NumRighiProgColumn), value, dt750_040.NumRighiProgColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumRighiProg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighiProgColumn), dt750_040.NumRighiProgColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumRighiUlt() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighiUltColumn), dt750_040.NumRighiUltColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.NumRighiUltColumn), value, dt750_040.NumRighiUltColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumRighiUlt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighiUltColumn), dt750_040.NumRighiUltColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumRighi1UltUnica() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighi1UltUnicaColumn), dt750_040.NumRighi1UltUnicaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.NumRighi1UltUnicaColumn), value, dt750_040.NumRighi1UltUnicaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumRighi1UltUnica(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighi1UltUnicaColumn), dt750_040.NumRighi1UltUnicaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumRighi1UltCItalia() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighi1UltCItaliaColumn), dt750_040.NumRighi1UltCItaliaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.NumRighi1UltCItaliaColumn), value, dt750_040.NumRighi1UltCItaliaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumRighi1UltCItalia(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighi1UltCItaliaColumn), dt750_040.NumRighi1UltCItaliaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodAiuto() As String
            Get
                ' The aid code goes through the string helper and has no Boolean overload, so it
                ' has no negative option. How a null cell maps to a String is left to
                ' GetFieldString.
                Return Me.GetFieldString(Me(dt750_040.CodAiutoColumn), dt750_040.CodAiutoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_040.CodAiutoColumn), value, dt750_040.CodAiutoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This amount keeps the same two-property pattern as the cost and depreciation columns.
        ''' Adding a column means adding both the settable property and the Boolean read-only
        ''' overload, each naming the same column twice.
        ''' </summary>
        Public Property AmmCompCOVID_RIP231() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmCompCOVID_RIP231Column), dt750_040.AmmCompCOVID_RIP231Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmCompCOVID_RIP231Column), value, dt750_040.AmmCompCOVID_RIP231Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmCompCOVID_RIP231(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmCompCOVID_RIP231Column), dt750_040.AmmCompCOVID_RIP231Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Deduzioni_Rid_Flag() As Short
            Get
                ' Short holds -32768 to 32767, and this property has no negative option. Under
                ' VB's default overflow checking, assigning a larger Integer or Long, such as
                ' 40000, fails with an OverflowException in the caller's conversion, before
                ' SetField is reached.
                Return Me.GetFieldShort(Me(dt750_040.Deduzioni_Rid_FlagColumn), dt750_040.Deduzioni_Rid_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_040.Deduzioni_Rid_FlagColumn), value, dt750_040.Deduzioni_Rid_FlagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Like the flag above, this Short column is read through GetFieldShort without the Boolean
        ''' argument, so it has no negative overload. Values outside the Short range fail in the
        ''' same way on assignment.
        ''' </summary>
        Public Property NumModIS240() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_040.NumModIS240Column), dt750_040.NumModIS240Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_040.NumModIS240Column), value, dt750_040.NumModIS240Column.ColumnName)
            End Set
        End Property
    End Class

End Class
