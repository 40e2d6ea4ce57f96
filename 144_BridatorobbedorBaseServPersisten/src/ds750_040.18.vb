Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase


        ''' <summary>
        ''' Each amount follows the same pattern: a read-write property that reads with False, and a
        ''' read-only overload of the same name that takes the flag from the caller.
        ''' </summary>
        Public Property Deduzioni_Rid() As Long
            Get
                ' False is passed so that a plain read and a write use the same value. A caller
                ' who wants the sign handled differently must use the overload below.
                Return Me.GetFieldlong(Me(Me.dt750_040.Deduzioni_RidColumn), Me.dt750_040.Deduzioni_RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Both the current cell value and the new value are handed to the base class with
                ' the column name, so any comparison or change tracking stays there rather than in
                ' each property.
                Me.SetField(Me(Me.dt750_040.Deduzioni_RidColumn), value, Me.dt750_040.Deduzioni_RidColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is an overload by parameter list, called as row.Deduzioni_Rid(True). It has no
        ''' setter, so every write goes through the parameterless property.
        ''' </summary>
        Public ReadOnly Property [Deduzioni_Rid](ByVal bolNegative As Boolean) As Long
            Get
                ' The only difference from the plain getter is that bolNegative is passed through
                ' unchanged. With False, the result is the same as Deduzioni_Rid().
                Return Me.GetFieldlong(Me(Me.dt750_040.Deduzioni_RidColumn), Me.dt750_040.Deduzioni_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This pair follows the Deduzioni_Rid pattern, bound to ValProd_RidColumn. Keep the column
        ''' in the getter, setter and overload identical, or a read and a write would touch
        ''' different cells.
        ''' </summary>
        Public Property ValProd_Rid() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProd_RidColumn), Me.dt750_040.ValProd_RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.ValProd_RidColumn), value, Me.dt750_040.ValProd_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [ValProd_Rid](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProd_RidColumn), Me.dt750_040.ValProd_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotImpRid_Rid() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotImpRid_RidColumn), Me.dt750_040.TotImpRid_RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.TotImpRid_RidColumn), value, Me.dt750_040.TotImpRid_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [TotImpRid_Rid](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotImpRid_RidColumn), Me.dt750_040.TotImpRid_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The value is held as Long, so only whole amounts are kept in this row.
        ''' </summary>
        Public Property TotValProdNetc_3_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotValProdNetc_3_PColumn), Me.dt750_040.TotValProdNetc_3_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.TotValProdNetc_3_PColumn), value, Me.dt750_040.TotValProdNetc_3_PColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload exists only for reads that need a chosen flag. Callers that always want
        ''' False should use TotValProdNetc_3_P() instead.
        ''' </summary>
        Public ReadOnly Property [TotValProdNetc_3_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotValProdNetc_3_PColumn), Me.dt750_040.TotValProdNetc_3_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here on, each pair repeats the same three calls for one column. When adding a
        ''' field, copy a whole pair and change all column references together.
        ''' </summary>
        Public Property DedArt11C1LettA_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedArt11C1LettA_PColumn), Me.dt750_040.DedArt11C1LettA_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DedArt11C1LettA_PColumn), value, Me.dt750_040.DedArt11C1LettA_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedArt11C1LettA_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedArt11C1LettA_PColumn), Me.dt750_040.DedArt11C1LettA_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedArt11c_4Bis_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedArt11c_4Bis_PColumn), Me.dt750_040.DedArt11c_4Bis_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DedArt11c_4Bis_PColumn), value, Me.dt750_040.DedArt11c_4Bis_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedArt11c_4Bis_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedArt11c_4Bis_PColumn), Me.dt750_040.DedArt11c_4Bis_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedIncOcc_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedIncOcc_PColumn), Me.dt750_040.DedIncOcc_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DedIncOcc_PColumn), value, Me.dt750_040.DedIncOcc_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedIncOcc_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedIncOcc_PColumn), Me.dt750_040.DedIncOcc_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedCosResPersDip_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCosResPersDip_PColumn), Me.dt750_040.DedCosResPersDip_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DedCosResPersDip_PColumn), value, Me.dt750_040.DedCosResPersDip_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedCosResPersDip_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCosResPersDip_PColumn), Me.dt750_040.DedCosResPersDip_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DeduzRicercatori_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DeduzRicercatori_PColumn), Me.dt750_040.DeduzRicercatori_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DeduzRicercatori_PColumn), value, Me.dt750_040.DeduzRicercatori_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DeduzRicercatori_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DeduzRicercatori_PColumn), Me.dt750_040.DeduzRicercatori_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedContrCons_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedContrCons_PColumn), Me.dt750_040.DedContrCons_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DedContrCons_PColumn), value, Me.dt750_040.DedContrCons_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedContrCons_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedContrCons_PColumn), Me.dt750_040.DedContrCons_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UltDedEsclGEIE_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.UltDedEsclGEIE_PColumn), Me.dt750_040.UltDedEsclGEIE_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.UltDedEsclGEIE_PColumn), value, Me.dt750_040.UltDedEsclGEIE_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [UltDedEsclGEIE_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.UltDedEsclGEIE_PColumn), Me.dt750_040.UltDedEsclGEIE_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValoreProdNetta_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValoreProdNetta_PColumn), Me.dt750_040.ValoreProdNetta_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.ValoreProdNetta_PColumn), value, Me.dt750_040.ValoreProdNetta_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [ValoreProdNetta_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValoreProdNetta_PColumn), Me.dt750_040.ValoreProdNetta_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The IR pairs follow the same pattern and share no logic with each other. Each reads and
        ''' writes only bridator own column.
        ''' </summary>
        Public Property IR21_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR21_PColumn), Me.dt750_040.IR21_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR21_PColumn), value, Me.dt750_040.IR21_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR21_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR21_PColumn), Me.dt750_040.IR21_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR22c3_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR22c3_PColumn), Me.dt750_040.IR22c3_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR22c3_PColumn), value, Me.dt750_040.IR22c3_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR22c3_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR22c3_PColumn), Me.dt750_040.IR22c3_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR23Mod_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR23Mod_PColumn), Me.dt750_040.IR23Mod_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR23Mod_PColumn), value, Me.dt750_040.IR23Mod_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR23Mod_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR23Mod_PColumn), Me.dt750_040.IR23Mod_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR24_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR24_PColumn), Me.dt750_040.IR24_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR24_PColumn), value, Me.dt750_040.IR24_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR24_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR24_PColumn), Me.dt750_040.IR24_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR25VersF24_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR25VersF24_PColumn), Me.dt750_040.IR25VersF24_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR25VersF24_PColumn), value, Me.dt750_040.IR25VersF24_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR25VersF24_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR25VersF24_PColumn), Me.dt750_040.IR25VersF24_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR26_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR26_PColumn), Me.dt750_040.IR26_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR26_PColumn), value, Me.dt750_040.IR26_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR26_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR26_PColumn), Me.dt750_040.IR26_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR27_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR27_PColumn), Me.dt750_040.IR27_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR27_PColumn), value, Me.dt750_040.IR27_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR27_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR27_PColumn), Me.dt750_040.IR27_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CostiServizi2Cont, CostiServiziAum and CostiServizi2Aum are separate columns. Setting
        ''' one never changes the others through this row.
        ''' </summary>
        Public Property CostiServizi2Cont() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServizi2ContColumn), Me.dt750_040.CostiServizi2ContColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CostiServizi2ContColumn), value, Me.dt750_040.CostiServizi2ContColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [CostiServizi2Cont](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServizi2ContColumn), Me.dt750_040.CostiServizi2ContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiServiziAum() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServiziAumColumn), Me.dt750_040.CostiServiziAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CostiServiziAumColumn), value, Me.dt750_040.CostiServiziAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [CostiServiziAum](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServiziAumColumn), Me.dt750_040.CostiServiziAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiServizi2Aum() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServizi2AumColumn), Me.dt750_040.CostiServizi2AumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CostiServizi2AumColumn), value, Me.dt750_040.CostiServizi2AumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [CostiServizi2Aum](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServizi2AumColumn), Me.dt750_040.CostiServizi2AumColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
