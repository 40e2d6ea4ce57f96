Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraIMP_Dichiarazione
	Inherits DataSetBase
	
    Partial Public Class _IMP_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each accessor names bridator column twice, once for the value and once for the name. When
        ''' copying a block for a new column, both references must change together, or the helper
        ''' gets one column's value with another column's name.
        ''' </summary>
        Public Property C_OldSpeStu() As String
            Get
                ' Me(column) yields an Object that is DBNull.Value when the column holds nothing.
                ' A direct CStr on DBNull.Value would throw InvalidCastException. Here the
                ' conversion is left to GetFieldString instead.
                Return Me.GetFieldString(Me(dtIMP_088.C_OldSpeStuColumn), dtIMP_088.C_OldSpeStuColumn.ColumnName)
            End Get
            Set(Value As String)
                ' The row indexer is read before SetField runs, so SetField receives the column's
                ' current content, then the new value, then the column name. On a row in the
                ' Deleted state that read throws DeletedRowInaccessibleException, so even a write
                ' fails there.
                Me.SetField(Me(dtIMP_088.C_OldSpeStuColumn), Value, dtIMP_088.C_OldSpeStuColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldManut() As String
            Get
                ' The typed column objects must belong to the same table instance as this row. The
                ' DataRow indexer rejects a column of another table with ArgumentException, even
                ' one with the same name.
                Return Me.GetFieldString(Me(dtIMP_088.C_OldManutColumn), dtIMP_088.C_OldManutColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldManutColumn), Value, dtIMP_088.C_OldManutColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldContrLib() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldContrLibColumn), dtIMP_088.C_OldContrLibColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldContrLibColumn), Value, dtIMP_088.C_OldContrLibColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldCompAmm() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldCompAmmColumn), dtIMP_088.C_OldCompAmmColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldCompAmmColumn), Value, dtIMP_088.C_OldCompAmmColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldCompAmmCorr() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldCompAmmCorrColumn), dtIMP_088.C_OldCompAmmCorrColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldCompAmmCorrColumn), Value, dtIMP_088.C_OldCompAmmCorrColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldImpNoPag() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldImpNoPagColumn), dtIMP_088.C_OldImpNoPagColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldImpNoPagColumn), Value, dtIMP_088.C_OldImpNoPagColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldImpCompFut() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldImpCompFutColumn), dtIMP_088.C_OldImpCompFutColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldImpCompFutColumn), Value, dtIMP_088.C_OldImpCompFutColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldQuiescenza() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldQuiescenzaColumn), dtIMP_088.C_OldQuiescenzaColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldQuiescenzaColumn), Value, dtIMP_088.C_OldQuiescenzaColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldCompNeg() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldCompNegColumn), dtIMP_088.C_OldCompNegColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldCompNegColumn), Value, dtIMP_088.C_OldCompNegColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldLeaseBack() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldLeaseBackColumn), dtIMP_088.C_OldLeaseBackColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldLeaseBackColumn), Value, dtIMP_088.C_OldLeaseBackColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldRicGen() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldRicGenColumn), dtIMP_088.C_OldRicGenColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldRicGenColumn), Value, dtIMP_088.C_OldRicGenColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldUtPer() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldUtPerColumn), dtIMP_088.C_OldUtPerColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldUtPerColumn), Value, dtIMP_088.C_OldUtPerColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldAmmAnt() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldAmmAntColumn), dtIMP_088.C_OldAmmAntColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldAmmAntColumn), Value, dtIMP_088.C_OldAmmAntColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldPerdFis() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldPerdFisColumn), dtIMP_088.C_OldPerdFisColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldPerdFisColumn), Value, dtIMP_088.C_OldPerdFisColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldRivCiv() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldRivCivColumn), dtIMP_088.C_OldRivCivColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldRivCivColumn), Value, dtIMP_088.C_OldRivCivColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldSocNoOp() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldSocNoOpColumn), dtIMP_088.C_OldSocNoOpColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldSocNoOpColumn), Value, dtIMP_088.C_OldSocNoOpColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldIntPass() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldIntPassColumn), dtIMP_088.C_OldIntPassColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldIntPassColumn), Value, dtIMP_088.C_OldIntPassColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldFG() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldFGColumn), dtIMP_088.C_OldFGColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldFGColumn), Value, dtIMP_088.C_OldFGColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldAltroRS() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldAltroRSColumn), dtIMP_088.C_OldAltroRSColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldAltroRSColumn), Value, dtIMP_088.C_OldAltroRSColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldIrapUni() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldIrapUniColumn), dtIMP_088.C_OldIrapUniColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldIrapUniColumn), Value, dtIMP_088.C_OldIrapUniColumn.ColumnName)
            End Set
        End Property
        Public Property C_OldRiepFin() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.C_OldRiepFinColumn), dtIMP_088.C_OldRiepFinColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.C_OldRiepFinColumn), Value, dtIMP_088.C_OldRiepFinColumn.ColumnName)
            End Set
        End Property
        Public Property NumE_Irap() As Short
            Get
                ' GetFieldShort pairs with the Short property type and the Short setter parameter.
                ' Changing this property to another numeric type means changing the helper call
                ' and both signatures together.
                Return Me.GetFieldShort(Me(dtIMP_088.NumE_IrapColumn), dtIMP_088.NumE_IrapColumn.ColumnName)
            End Get
            Set(Value As Short)
                ' The setter takes a Short, so a wider caller value must be narrowed first. CShort
                ' on an Integer of 40000 throws OverflowException before this setter runs and the
                ' column keeps bridator old value. 32767 is the largest count that fits.
                Me.SetField(Me(dtIMP_088.NumE_IrapColumn), Value, dtIMP_088.NumE_IrapColumn.ColumnName)
            End Set
        End Property
        Public Property NumQ_Irap() As Short
            Get
                ' This follows the same Short narrowing rule as NumE_Irap. A value outside -32768
                ' to 32767 can only reach the setter through a conversion that throws first.
                Return Me.GetFieldShort(Me(dtIMP_088.NumQ_IrapColumn), dtIMP_088.NumQ_IrapColumn.ColumnName)
            End Get
            Set(Value As Short)
                Me.SetField(Me(dtIMP_088.NumQ_IrapColumn), Value, dtIMP_088.NumQ_IrapColumn.ColumnName)
            End Set
        End Property
        Public Property NumP_Irap() As Short
            Get
                Return Me.GetFieldShort(Me(dtIMP_088.NumP_IrapColumn), dtIMP_088.NumP_IrapColumn.ColumnName)
            End Get
            Set(Value As Short)
                Me.SetField(Me(dtIMP_088.NumP_IrapColumn), Value, dtIMP_088.NumP_IrapColumn.ColumnName)
            End Set
        End Property
        Public Property LasF_Ord() As String
            Get
                ' The name comes from ColumnName at call time, not from a literal. Renaming the
                ' column in the table definition therefore carries through without touching these
                ' accessors.
                Return Me.GetFieldString(Me(dtIMP_088.LasF_OrdColumn), dtIMP_088.LasF_OrdColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.LasF_OrdColumn), Value, dtIMP_088.LasF_OrdColumn.ColumnName)
            End Set
        End Property
        Public Property LasK_Ord() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.LasK_OrdColumn), dtIMP_088.LasK_OrdColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.LasK_OrdColumn), Value, dtIMP_088.LasK_OrdColumn.ColumnName)
            End Set
        End Property
        Public Property LasN_Ord() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.LasN_OrdColumn), dtIMP_088.LasN_OrdColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.LasN_OrdColumn), Value, dtIMP_088.LasN_OrdColumn.ColumnName)
            End Set
        End Property
        Public Property LasQ_Ord() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.LasQ_OrdColumn), dtIMP_088.LasQ_OrdColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.LasQ_OrdColumn), Value, dtIMP_088.LasQ_OrdColumn.ColumnName)
            End Set
        End Property
        Public Property LasS_Ord() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.LasS_OrdColumn), dtIMP_088.LasS_OrdColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.LasS_OrdColumn), Value, dtIMP_088.LasS_OrdColumn.ColumnName)
            End Set
        End Property
        Public Property LasEC_Ord() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.LasEC_OrdColumn), dtIMP_088.LasEC_OrdColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.LasEC_OrdColumn), Value, dtIMP_088.LasEC_OrdColumn.ColumnName)
            End Set
        End Property
        Public Property LasSC_IC() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.LasSC_ICColumn), dtIMP_088.LasSC_ICColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.LasSC_ICColumn), Value, dtIMP_088.LasSC_ICColumn.ColumnName)
            End Set
        End Property
        Public Property LasSC_IrapIR() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.LasSC_IrapIRColumn), dtIMP_088.LasSC_IrapIRColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.LasSC_IrapIRColumn), Value, dtIMP_088.LasSC_IrapIRColumn.ColumnName)
            End Set
        End Property
        Public Property LasSC_IrapIS() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.LasSC_IrapISColumn), dtIMP_088.LasSC_IrapISColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.LasSC_IrapISColumn), Value, dtIMP_088.LasSC_IrapISColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is typed String, not Boolean, so whatever text is assigned goes to SetField
        ''' unchanged by this accessor. Callers comparing it must use the same stored text the
        ''' writers use.
        ''' </summary>
        Public Property RiepStp() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.RiepStpColumn), dtIMP_088.RiepStpColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.RiepStpColumn), Value, dtIMP_088.RiepStpColumn.ColumnName)
            End Set
        End Property
        Public Property UnicoStp() As String
            Get
                Return Me.GetFieldString(Me(dtIMP_088.UnicoStpColumn), dtIMP_088.UnicoStpColumn.ColumnName)
            End Get
            Set(Value As String)
                Me.SetField(Me(dtIMP_088.UnicoStpColumn), Value, dtIMP_088.UnicoStpColumn.ColumnName)
            End Set
        End Property
	End Class
End Class
