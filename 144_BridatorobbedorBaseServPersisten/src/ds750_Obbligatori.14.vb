Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Only codes 0 to 8 can be stored through this setter. The getter returns whatever the
        ''' column already holds, including values written by other means.
        ''' </summary>
        Public Property R2_QuaRifEst() As Short
            Get
                Return GetFieldShort(Me(dt750_027.R2_QuaRifEstColumn), dt750_027.R2_QuaRifEstColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' This is a substring search in the pipe-separated list, so it accepts exactly 0
                ' through 8. "9" is not in the list. "10" and "-1" fail too, because no two digits
                ' in the list are adjacent and it holds no minus sign.
                If Not ("0|1|2|3|4|5|6|7|8".Contains(Value.ToString())) Then
                    ' A refused value only raises a message box. The setter returns without an
                    ' exception and the column keeps bridator previous value, so the caller cannot tell
                    ' from the assignment that it was rejected.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R2_QuaRifEst della tabella 750_027", Value.ToString))
                Else
                    SetField(Me(dt750_027.R2_QuaRifEstColumn), Value, dt750_027.R2_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The year is kept as a string and stored without a format or range check.
        ''' </summary>
        Public Property R3_Anno() As String
            Get
                Return GetFieldString(Me(dt750_027.R3_AnnoColumn), dt750_027.R3_AnnoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_027.R3_AnnoColumn), Value, dt750_027.R3_AnnoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The code is stored as given. Nothing here checks it against a list of countries.
        ''' </summary>
        Public Property R3_CodEst() As String
            Get
                Return GetFieldString(Me(dt750_027.R3_CodEstColumn), dt750_027.R3_CodEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_027.R3_CodEstColumn), Value, dt750_027.R3_CodEstColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The getter without an argument always passes False as the flag. The read-only overload
        ''' below forwards the caller's flag instead. Both read the same column.
        ''' </summary>
        Public Property R3_RedEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_RedEstColumn), dt750_027.R3_RedEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R3_RedEstColumn), Value, dt750_027.R3_RedEstColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB tells the two properties apart by the argument. This one is ReadOnly, so every
        ''' assignment goes through the version without an argument.
        ''' </summary>
        Public ReadOnly Property R3_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_RedEstColumn), dt750_027.R3_RedEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pair of getters as R3_RedEst. The plain getter fixes the flag at False.
        ''' </summary>
        Public Property R3_ImpEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_ImpEstColumn), dt750_027.R3_ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R3_ImpEstColumn), Value, dt750_027.R3_ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R3_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_ImpEstColumn), dt750_027.R3_ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R3_FigEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_FigEstColumn), dt750_027.R3_FigEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R3_FigEstColumn), Value, dt750_027.R3_FigEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R3_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_FigEstColumn), dt750_027.R3_FigEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R3_ImpFig() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_ImpFigColumn), dt750_027.R3_ImpFigColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R3_ImpFigColumn), Value, dt750_027.R3_ImpFigColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R3_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_ImpFigColumn), dt750_027.R3_ImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same 0 to 8 rule as R2_QuaRifEst.
        ''' </summary>
        Public Property R3_QuaRifEst() As Short
            Get
                Return GetFieldShort(Me(dt750_027.R3_QuaRifEstColumn), dt750_027.R3_QuaRifEstColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The list and the message are repeated in all three QuaRifEst setters. If the
                ' allowed codes change, change all three together.
                If Not ("0|1|2|3|4|5|6|7|8".Contains(Value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R3_QuaRifEst della tabella 750_027", Value.ToString))
                Else
                    SetField(Me(dt750_027.R3_QuaRifEstColumn), Value, dt750_027.R3_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property R4_Anno() As String
            Get
                Return GetFieldString(Me(dt750_027.R4_AnnoColumn), dt750_027.R4_AnnoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_027.R4_AnnoColumn), Value, dt750_027.R4_AnnoColumn.ColumnName)
            End Set
        End Property

        Public Property R4_CodEst() As String
            Get
                Return GetFieldString(Me(dt750_027.R4_CodEstColumn), dt750_027.R4_CodEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_027.R4_CodEstColumn), Value, dt750_027.R4_CodEstColumn.ColumnName)
            End Set
        End Property

        Public Property R4_RedEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_RedEstColumn), dt750_027.R4_RedEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R4_RedEstColumn), Value, dt750_027.R4_RedEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R4_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_RedEstColumn), dt750_027.R4_RedEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R4_ImpEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_ImpEstColumn), dt750_027.R4_ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R4_ImpEstColumn), Value, dt750_027.R4_ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R4_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_ImpEstColumn), dt750_027.R4_ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R4_FigEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_FigEstColumn), dt750_027.R4_FigEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R4_FigEstColumn), Value, dt750_027.R4_FigEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R4_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_FigEstColumn), dt750_027.R4_FigEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R4_ImpFig() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_ImpFigColumn), dt750_027.R4_ImpFigColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R4_ImpFigColumn), Value, dt750_027.R4_ImpFigColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R4_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_ImpFigColumn), dt750_027.R4_ImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same 0 to 8 rule and message-box refusal as R2_QuaRifEst and R3_QuaRifEst.
        ''' </summary>
        Public Property R4_QuaRifEst() As Short
            Get
                Return GetFieldShort(Me(dt750_027.R4_QuaRifEstColumn), dt750_027.R4_QuaRifEstColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                If Not ("0|1|2|3|4|5|6|7|8".Contains(Value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R4_QuaRifEst della tabella 750_027", Value.ToString))
                Else
                    SetField(Me(dt750_027.R4_QuaRifEstColumn), Value, dt750_027.R4_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This setter stores the value as given and computes nothing from the R3 and R4 amounts.
        ''' Keeping the total in line with them is up to whoever sets it.
        ''' </summary>
        Public Property TotRedEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotRedEstColumn), dt750_027.TotRedEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.TotRedEstColumn), Value, dt750_027.TotRedEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotRedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotRedEstColumn), dt750_027.TotRedEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotImpEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotImpEstColumn), dt750_027.TotImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.TotImpEstColumn), Value, dt750_027.TotImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotImpEstColumn), dt750_027.TotImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotFigEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotFigEstColumn), dt750_027.TotFigEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.TotFigEstColumn), Value, dt750_027.TotFigEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotFigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotFigEstColumn), dt750_027.TotFigEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotImpFig() As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotImpFigColumn), dt750_027.TotImpFigColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.TotImpFigColumn), Value, dt750_027.TotImpFigColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotImpFigColumn), dt750_027.TotImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike the QuaRifEst codes, this Short has no range check. Any value, negative included,
        ''' is passed to SetField.
        ''' </summary>
        Public Property RipRM() As Short
            Get
                Return GetFieldShort(Me(dt750_027.RipRMColumn), dt750_027.RipRMColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dt750_027.RipRMColumn), Value, dt750_027.RipRMColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The R1 string columns are passed straight to SetField, with no length or format check.
        ''' </summary>
        Public Property R1_CodFisCont() As System.String
            Get
                Return GetFieldString(Me(dt750_027.R1_CodFisContColumn), dt750_027.R1_CodFisContColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                SetField(Me(dt750_027.R1_CodFisContColumn), Value, dt750_027.R1_CodFisContColumn.ColumnName)
            End Set
        End Property

        Public Property R1_Denom1() As System.String
            Get
                Return GetFieldString(Me(dt750_027.R1_Denom1Column), dt750_027.R1_Denom1Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                SetField(Me(dt750_027.R1_Denom1Column), Value, dt750_027.R1_Denom1Column.ColumnName)
            End Set
        End Property

        Public Property R1_SoggNoRes() As System.String
            Get
                Return GetFieldString(Me(dt750_027.R1_SoggNoResColumn), dt750_027.R1_SoggNoResColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                SetField(Me(dt750_027.R1_SoggNoResColumn), Value, dt750_027.R1_SoggNoResColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' System.Int64 and System.Boolean are the same types as Long and Boolean in the other
        ''' properties. These getters behave the same way.
        ''' </summary>
        Public Property R1_Reddito() As System.Int64
            Get
                Return GetFieldlong(Me(dt750_027.R1_RedditoColumn), dt750_027.R1_RedditoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                SetField(Me(dt750_027.R1_RedditoColumn), Value, dt750_027.R1_RedditoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R1_Reddito(ByVal bolNegative As System.Boolean) As System.Int64
            Get
                Return GetFieldlong(Me(dt750_027.R1_RedditoColumn), dt750_027.R1_RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R1_ImpEstCorr() As System.Int64
            Get
                Return GetFieldlong(Me(dt750_027.R1_ImpEstCorrColumn), dt750_027.R1_ImpEstCorrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                SetField(Me(dt750_027.R1_ImpEstCorrColumn), Value, dt750_027.R1_ImpEstCorrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R1_ImpEstCorr(ByVal bolNegative As System.Boolean) As System.Int64
            Get
                Return GetFieldlong(Me(dt750_027.R1_ImpEstCorrColumn), dt750_027.R1_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike the other amounts, this one has no overload taking the flag, so it is always read
        ''' with False.
        ''' </summary>
        Public Property R1_ImpEstPrec() As System.Int64
            Get
                Return GetFieldlong(Me(dt750_027.R1_ImpEstPrecColumn), dt750_027.R1_ImpEstPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                SetField(Me(dt750_027.R1_ImpEstPrecColumn), Value, dt750_027.R1_ImpEstPrecColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
