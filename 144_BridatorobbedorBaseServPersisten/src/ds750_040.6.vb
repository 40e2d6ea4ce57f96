Imports Bridator.Framework.Base.Serv_DefBase
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase

        ''' <summary>
        ''' This column is only read here, and the caller chooses how a negative value is read. No
        ''' parameterless form is declared for it, so every read has to pass the flag explicitly.
        ''' </summary>
        Public ReadOnly Property VarCorsoLavIRAP(ByVal bolNegative As Boolean) As Long
            Get
                ' The value and the column name come from the same column object. If a new
                ' accessor is copied from this one, both arguments must be changed together or the
                ' value and the name will disagree.
                Return Me.GetFieldlong(Me(Me.dt750_040.VarCorsoLavIRAPColumn), Me.dt750_040.VarCorsoLavIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each amount comes as an overloaded pair. This parameterless form reads and writes, and
        ''' bridator getter always passes False, so IncrImmLavintIRAP returns the same as
        ''' IncrImmLavintIRAP(False).
        ''' </summary>
        Public Property IncrImmLavintIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IncrImmLavintIRAPColumn), Me.dt750_040.IncrImmLavintIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The flag affects reads only. The write goes through SetField with no flag,
                ' whatever reading a caller picks later.
                Me.SetField(Me(Me.dt750_040.IncrImmLavintIRAPColumn), value, Me.dt750_040.IncrImmLavintIRAPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic picks between the pair by argument count, so this read-only form is a
        ''' separate member from the one above. Only this form lets a caller pass True, and editing
        ''' one getter does not change the other.
        ''' </summary>
        Public ReadOnly Property IncrImmLavintIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IncrImmLavintIRAPColumn), Me.dt750_040.IncrImmLavintIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This pair follows the same pattern as IncrImmLavintIRAP: the parameterless getter is
        ''' fixed at False, and the overload below takes the caller's flag.
        ''' </summary>
        Public Property AltriRicProvIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltriRicProvIRAPColumn), Me.dt750_040.AltriRicProvIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.AltriRicProvIRAPColumn), value, Me.dt750_040.AltriRicProvIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriRicProvIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltriRicProvIRAPColumn), Me.dt750_040.AltriRicProvIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IntAProvAssIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntAProvAssIRAPColumn), Me.dt750_040.IntAProvAssIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IntAProvAssIRAPColumn), value, Me.dt750_040.IntAProvAssIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IntAProvAssIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntAProvAssIRAPColumn), Me.dt750_040.IntAProvAssIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is stored like any other column. Nothing in this row derives it from the
        ''' amounts above, so writing a component leaves it unchanged until it is set itself.
        ''' </summary>
        Public Property TotCompPos() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotCompPosColumn), Me.dt750_040.TotCompPosColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.TotCompPosColumn), value, Me.dt750_040.TotCompPosColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Reading the total with True and a component with False can mix two readings of negative
        ''' values, so callers that sum or compare amounts should pass the same flag to every read.
        ''' </summary>
        Public ReadOnly Property TotCompPos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotCompPosColumn), Me.dt750_040.TotCompPosColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostMatPrimeIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostMatPrimeIndIRAPColumn), Me.dt750_040.CostMatPrimeIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CostMatPrimeIndIRAPColumn), value, Me.dt750_040.CostMatPrimeIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostMatPrimeIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostMatPrimeIndIRAPColumn), Me.dt750_040.CostMatPrimeIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiServiziIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServiziIndIRAPColumn), Me.dt750_040.CostiServiziIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CostiServiziIndIRAPColumn), value, Me.dt750_040.CostiServiziIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostiServiziIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServiziIndIRAPColumn), Me.dt750_040.CostiServiziIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CosBeniTerziIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CosBeniTerziIndIRAPColumn), Me.dt750_040.CosBeniTerziIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CosBeniTerziIndIRAPColumn), value, Me.dt750_040.CosBeniTerziIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CosBeniTerziIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CosBeniTerziIndIRAPColumn), Me.dt750_040.CosBeniTerziIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmImmImmIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmImmImmIndIRAPColumn), Me.dt750_040.AmmImmImmIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.AmmImmImmIndIRAPColumn), value, Me.dt750_040.AmmImmImmIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmImmImmIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmImmImmIndIRAPColumn), Me.dt750_040.AmmImmImmIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmImmMatIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmImmMatIndIRAPColumn), Me.dt750_040.AmmImmMatIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.AmmImmMatIndIRAPColumn), value, Me.dt750_040.AmmImmMatIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmImmMatIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmImmMatIndIRAPColumn), Me.dt750_040.AmmImmMatIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarMatPriIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarMatPriIndIRAPColumn), Me.dt750_040.VarMatPriIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.VarMatPriIndIRAPColumn), value, Me.dt750_040.VarMatPriIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarMatPriIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarMatPriIndIRAPColumn), Me.dt750_040.VarMatPriIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OneriDivGestIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriDivGestIRAPColumn), Me.dt750_040.OneriDivGestIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.OneriDivGestIRAPColumn), value, Me.dt750_040.OneriDivGestIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OneriDivGestIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriDivGestIRAPColumn), Me.dt750_040.OneriDivGestIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IntPOnIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntPOnIRAPColumn), Me.dt750_040.IntPOnIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IntPOnIRAPColumn), value, Me.dt750_040.IntPOnIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IntPOnIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntPOnIRAPColumn), Me.dt750_040.IntPOnIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is likewise stored on bridator own. Setting any of the cost, depreciation or
        ''' interest amounts does not update it.
        ''' </summary>
        Public Property TotCompNeg() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotCompNegColumn), Me.dt750_040.TotCompNegColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.TotCompNegColumn), value, Me.dt750_040.TotCompNegColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCompNeg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotCompNegColumn), Me.dt750_040.TotCompNegColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like every pair here, the getter and setter touch only their own column, so any
        ''' cross-field consistency has to be kept by the caller.
        ''' </summary>
        Public Property Costiart11c1lB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Costiart11c1lBColumn), Me.dt750_040.Costiart11c1lBColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.Costiart11c1lBColumn), value, Me.dt750_040.Costiart11c1lBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Costiart11c1lB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Costiart11c1lBColumn), Me.dt750_040.Costiart11c1lBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaIntLeas() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.QuotaIntLeasColumn), Me.dt750_040.QuotaIntLeasColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.QuotaIntLeasColumn), value, Me.dt750_040.QuotaIntLeasColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaIntLeas(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.QuotaIntLeasColumn), Me.dt750_040.QuotaIntLeasColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SvalPerdCrediti() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SvalPerdCreditiColumn), Me.dt750_040.SvalPerdCreditiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.SvalPerdCreditiColumn), value, Me.dt750_040.SvalPerdCreditiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SvalPerdCrediti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SvalPerdCreditiColumn), Me.dt750_040.SvalPerdCreditiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ICI() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ICIColumn), Me.dt750_040.ICIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.ICIColumn), value, Me.dt750_040.ICIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ICI(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ICIColumn), Me.dt750_040.ICIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmIndMarAvv() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmIndMarAvvColumn), Me.dt750_040.AmmIndMarAvvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.AmmIndMarAvvColumn), value, Me.dt750_040.AmmIndMarAvvColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmIndMarAvv(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmIndMarAvvColumn), Me.dt750_040.AmmIndMarAvvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property InteressiPassInd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.InteressiPassIndColumn), Me.dt750_040.InteressiPassIndColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.InteressiPassIndColumn), value, Me.dt750_040.InteressiPassIndColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property InteressiPassInd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.InteressiPassIndColumn), Me.dt750_040.InteressiPassIndColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This column is separate from VarAumIASIFRS below. Writing one never touches the other,
        ''' so the two can hold different values.
        ''' </summary>
        Public Property VarAumIASIFRSc1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarAumIASIFRSc1Column), Me.dt750_040.VarAumIASIFRSc1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.VarAumIASIFRSc1Column), value, Me.dt750_040.VarAumIASIFRSc1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarAumIASIFRSc1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarAumIASIFRSc1Column), Me.dt750_040.VarAumIASIFRSc1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The overload below is the only way to read this column with the caller's flag. The
        ''' parameterless getter always reads it with False.
        ''' </summary>
        Public Property VarAumIASIFRS() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarAumIASIFRSColumn), Me.dt750_040.VarAumIASIFRSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.VarAumIASIFRSColumn), value, Me.dt750_040.VarAumIASIFRSColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarAumIASIFRS(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarAumIASIFRSColumn), Me.dt750_040.VarAumIASIFRSColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
