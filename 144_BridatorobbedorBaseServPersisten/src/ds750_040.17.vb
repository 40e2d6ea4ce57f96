Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each Int64 amount in this row is exposed twice: this read-write form, which always
        ''' calls GetFieldlong with False, and a read-only overload that takes bolNegative. Both
        ''' reach the same column, so a value written here is what either overload reads back.
        ''' </summary>
        Public Property [IR27]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR27Column), dt750_040.IR27Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IR27Column), Value, dt750_040.IR27Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload only forwards the caller's flag where the plain getter fixes False.
        ''' Any difference between the two results therefore comes from GetFieldlong alone.
        ''' There is no setter, so writes go through the parameterless form.
        ''' </summary>
        Public ReadOnly Property [IR27](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR27Column), dt750_040.IR27Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [IR28Man]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR28ManColumn), dt750_040.IR28ManColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IR28ManColumn), Value, dt750_040.IR28ManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR28Man](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR28ManColumn), dt750_040.IR28ManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [EccZFU]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.EccZFUColumn), dt750_040.EccZFUColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.EccZFUColumn), Value, dt750_040.EccZFUColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [EccZFU](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.EccZFUColumn), dt750_040.EccZFUColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [IR28c3]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR28c3Column), dt750_040.IR28c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IR28c3Column), Value, dt750_040.IR28c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR28c3](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR28c3Column), dt750_040.IR28c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [IR29]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR29Column), dt750_040.IR29Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IR29Column), Value, dt750_040.IR29Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR29](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR29Column), dt750_040.IR29Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [IR30]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR30Column), dt750_040.IR30Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IR30Column), Value, dt750_040.IR30Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR30](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR30Column), dt750_040.IR30Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' UtiCreIrap and ModCompInt are Int16 codes read through GetFieldShort, which takes no
        ''' sign flag, so they have no bolNegative overload. Unlike the amounts, their setters
        ''' check the value against a fixed list before writing.
        ''' </summary>
        Public Property [UtiCreIrap]() As Int16
            Get
                Return GetFieldShort(Me(dt750_040.UtiCreIrapColumn), dt750_040.UtiCreIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' The code list is matched as a substring of Value.ToString. An Int16 prints
                ' only digits and an optional minus sign, never a pipe, so only the single
                ' digits listed can match. For example, 12, 7 and -1 are all rejected, while 3
                ' passes because "3" stands between two pipes.
                If Not "0|1|2|3|4|5|6".Contains(Value.ToString) Then
                    ' A rejected value raises no error. A message box names the value and the
                    ' column, and once it is closed the setter returns with the stored value
                    ' unchanged. A caller can only tell the value was rejected by reading the
                    ' property back, and a bulk assignment shows one box per bad value.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna UtiCreIrap della tabella 750_040", Value.ToString))
                Else
                    ' The write happens only on this branch, so through this property the
                    ' column receives nothing but a listed code.
                    SetField(Me(dt750_040.UtiCreIrapColumn), Value, dt750_040.UtiCreIrapColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads return whatever the column holds. The code check below applies only to writes
        ''' made through this property.
        ''' </summary>
        Public Property [ModCompInt]() As Int16
            Get
                Return GetFieldShort(Me(dt750_040.ModCompIntColumn), dt750_040.ModCompIntColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' This is the same substring check as for UtiCreIrap with a shorter list: only
                ' 0, 1 and 2 pass. Any other value, such as 3 or -1, shows the message below
                ' and leaves the column as it was.
                If Not "0|1|2".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ModCompInt della tabella 750_040", Value.ToString))
                Else
                    SetField(Me(dt750_040.ModCompIntColumn), Value, dt750_040.ModCompIntColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' TotValProd_Rid and the fields after it follow the same pair pattern as IR27: a
        ''' read-write form with the flag fixed at False and a read-only overload that forwards
        ''' bolNegative.
        ''' </summary>
        Public Property [TotValProd_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.TotValProd_RidColumn), dt750_040.TotValProd_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.TotValProd_RidColumn), Value, dt750_040.TotValProd_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [TotValProd_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.TotValProd_RidColumn), dt750_040.TotValProd_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [Dedart11c1letta_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.Dedart11c1letta_RidColumn), dt750_040.Dedart11c1letta_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.Dedart11c1letta_RidColumn), Value, dt750_040.Dedart11c1letta_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [Dedart11c1letta_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.Dedart11c1letta_RidColumn), dt750_040.Dedart11c1letta_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [Dedart11c1aIC67_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.Dedart11c1aIC67_RidColumn), dt750_040.Dedart11c1aIC67_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.Dedart11c1aIC67_RidColumn), Value, dt750_040.Dedart11c1aIC67_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [Dedart11c1aIC67_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.Dedart11c1aIC67_RidColumn), dt750_040.Dedart11c1aIC67_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [DedCosPersDip_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedCosPersDip_RidColumn), dt750_040.DedCosPersDip_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.DedCosPersDip_RidColumn), Value, dt750_040.DedCosPersDip_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedCosPersDip_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedCosPersDip_RidColumn), dt750_040.DedCosPersDip_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [DedRicercatori_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedRicercatori_RidColumn), dt750_040.DedRicercatori_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.DedRicercatori_RidColumn), Value, dt750_040.DedRicercatori_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedRicercatori_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedRicercatori_RidColumn), dt750_040.DedRicercatori_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [DedContrCons_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedContrCons_RidColumn), dt750_040.DedContrCons_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.DedContrCons_RidColumn), Value, dt750_040.DedContrCons_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedContrCons_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedContrCons_RidColumn), dt750_040.DedContrCons_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [UlterioreDed_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.UlterioreDed_RidColumn), dt750_040.UlterioreDed_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.UlterioreDed_RidColumn), Value, dt750_040.UlterioreDed_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [UlterioreDed_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.UlterioreDed_RidColumn), dt750_040.UlterioreDed_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [UltDedGEIE_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.UltDedGEIE_RidColumn), dt750_040.UltDedGEIE_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.UltDedGEIE_RidColumn), Value, dt750_040.UltDedGEIE_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [UltDedGEIE_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.UltDedGEIE_RidColumn), dt750_040.UltDedGEIE_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [ValProdNet_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.ValProdNet_RidColumn), dt750_040.ValProdNet_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.ValProdNet_RidColumn), Value, dt750_040.ValProdNet_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [ValProdNet_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.ValProdNet_RidColumn), dt750_040.ValProdNet_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Esonero_Rid is the only text field in this row. It is written exactly as given, with
        ''' no code check, and has no bolNegative overload.
        ''' </summary>
        Public Property [Esonero_Rid]() As String
            Get
                Return GetFieldString(Me(dt750_040.Esonero_RidColumn), dt750_040.Esonero_RidColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_040.Esonero_RidColumn), Value, dt750_040.Esonero_RidColumn.ColumnName)
            End Set
        End Property

        Public Property [ReddMin_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.ReddMin_RidColumn), dt750_040.ReddMin_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.ReddMin_RidColumn), Value, dt750_040.ReddMin_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [ReddMin_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.ReddMin_RidColumn), dt750_040.ReddMin_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' RetrSomme_Cont_Rid and RetrSomme_Rid are separate columns. Setting one never changes
        ''' the other in this row.
        ''' </summary>
        Public Property [RetrSomme_Cont_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.RetrSomme_Cont_RidColumn), dt750_040.RetrSomme_Cont_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.RetrSomme_Cont_RidColumn), Value, dt750_040.RetrSomme_Cont_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [RetrSomme_Cont_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.RetrSomme_Cont_RidColumn), dt750_040.RetrSomme_Cont_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [RetrSomme_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.RetrSomme_RidColumn), dt750_040.RetrSomme_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.RetrSomme_RidColumn), Value, dt750_040.RetrSomme_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [RetrSomme_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.RetrSomme_RidColumn), dt750_040.RetrSomme_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IntPass_Cont_Rid and IntPass_Rid are likewise separate columns, each with bridator own
        ''' read-write and bolNegative accessors.
        ''' </summary>
        Public Property [IntPass_Cont_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IntPass_Cont_RidColumn), dt750_040.IntPass_Cont_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IntPass_Cont_RidColumn), Value, dt750_040.IntPass_Cont_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IntPass_Cont_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IntPass_Cont_RidColumn), dt750_040.IntPass_Cont_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [IntPass_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IntPass_RidColumn), dt750_040.IntPass_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IntPass_RidColumn), Value, dt750_040.IntPass_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IntPass_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IntPass_RidColumn), dt750_040.IntPass_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
