Option Strict Off
Option Explicit On

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property R2_QuaRifEst() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.R2_QuaRifEstColumn), Me.dt750_027.R2_QuaRifEstColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8".Contains(value.ToString())=false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R2_QuaRifEst della tabella 750_027", value.ToString))
                Else
                    Me.SetField(Me.Item(Me.dt750_027.R2_QuaRifEstColumn), value, Me.dt750_027.R2_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property R3_Anno() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R3_AnnoColumn), Me.dt750_027.R3_AnnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_AnnoColumn), value, Me.dt750_027.R3_AnnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property R3_CodEst() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R3_CodEstColumn), Me.dt750_027.R3_CodEstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_CodEstColumn), value, Me.dt750_027.R3_CodEstColumn.ColumnName)
            End Set
        End Property
        
        Public Property R3_RedEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_RedEstColumn), Me.dt750_027.R3_RedEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_RedEstColumn), value, Me.dt750_027.R3_RedEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_RedEstColumn), Me.dt750_027.R3_RedEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_ImpEstColumn), Me.dt750_027.R3_ImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_ImpEstColumn), value, Me.dt750_027.R3_ImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_ImpEstColumn), Me.dt750_027.R3_ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_FigEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_FigEstColumn), Me.dt750_027.R3_FigEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_FigEstColumn), value, Me.dt750_027.R3_FigEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_FigEstColumn), Me.dt750_027.R3_FigEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_ImpFig() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_ImpFigColumn), Me.dt750_027.R3_ImpFigColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_ImpFigColumn), value, Me.dt750_027.R3_ImpFigColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_ImpFigColumn), Me.dt750_027.R3_ImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_QuaRifEst() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.R3_QuaRifEstColumn), Me.dt750_027.R3_QuaRifEstColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8".Contains(value.ToString())=false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R3_QuaRifEst della tabella 750_027", value.ToString))
                Else
                    Me.SetField(Me.Item(Me.dt750_027.R3_QuaRifEstColumn), value, Me.dt750_027.R3_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property R4_Anno() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R4_AnnoColumn), Me.dt750_027.R4_AnnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_AnnoColumn), value, Me.dt750_027.R4_AnnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property R4_CodEst() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R4_CodEstColumn), Me.dt750_027.R4_CodEstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_CodEstColumn), value, Me.dt750_027.R4_CodEstColumn.ColumnName)
            End Set
        End Property
        
        Public Property R4_RedEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_RedEstColumn), Me.dt750_027.R4_RedEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_RedEstColumn), value, Me.dt750_027.R4_RedEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_RedEstColumn), Me.dt750_027.R4_RedEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_ImpEstColumn), Me.dt750_027.R4_ImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_ImpEstColumn), value, Me.dt750_027.R4_ImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_ImpEstColumn), Me.dt750_027.R4_ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_FigEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_FigEstColumn), Me.dt750_027.R4_FigEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_FigEstColumn), value, Me.dt750_027.R4_FigEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_FigEstColumn), Me.dt750_027.R4_FigEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_ImpFig() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_ImpFigColumn), Me.dt750_027.R4_ImpFigColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_ImpFigColumn), value, Me.dt750_027.R4_ImpFigColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_ImpFigColumn), Me.dt750_027.R4_ImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_QuaRifEst() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.R4_QuaRifEstColumn), Me.dt750_027.R4_QuaRifEstColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8".Contains(value.ToString())=false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R4_QuaRifEst della tabella 750_027", value.ToString))
                Else
                    Me.SetField(Me.Item(Me.dt750_027.R4_QuaRifEstColumn), value, Me.dt750_027.R4_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TotRedEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotRedEstColumn), Me.dt750_027.TotRedEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.TotRedEstColumn), value, Me.dt750_027.TotRedEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotRedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotRedEstColumn), Me.dt750_027.TotRedEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotImpEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotImpEstColumn), Me.dt750_027.TotImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.TotImpEstColumn), value, Me.dt750_027.TotImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotImpEstColumn), Me.dt750_027.TotImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotFigEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotFigEstColumn), Me.dt750_027.TotFigEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.TotFigEstColumn), value, Me.dt750_027.TotFigEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotFigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotFigEstColumn), Me.dt750_027.TotFigEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotImpFig() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotImpFigColumn), Me.dt750_027.TotImpFigColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.TotImpFigColumn), value, Me.dt750_027.TotImpFigColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotImpFigColumn), Me.dt750_027.TotImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RipRM() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.RipRMColumn), Me.dt750_027.RipRMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.RipRMColumn), value, Me.dt750_027.RipRMColumn.ColumnName)
            End Set
        End Property
        
        Public Property R1_CodFisCont() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R1_CodFisContColumn), Me.dt750_027.R1_CodFisContColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_CodFisContColumn), value, Me.dt750_027.R1_CodFisContColumn.ColumnName)
            End Set
        End Property
        
        Public Property R1_Denom1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R1_Denom1Column), Me.dt750_027.R1_Denom1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_Denom1Column), value, Me.dt750_027.R1_Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property R1_SoggNoRes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R1_SoggNoResColumn), Me.dt750_027.R1_SoggNoResColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_SoggNoResColumn), value, Me.dt750_027.R1_SoggNoResColumn.ColumnName)
            End Set
        End Property
        
        Public Property R1_Reddito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R1_RedditoColumn), Me.dt750_027.R1_RedditoColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_RedditoColumn), value, Me.dt750_027.R1_RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R1_RedditoColumn), Me.dt750_027.R1_RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_ImpEstCorr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R1_ImpEstCorrColumn), Me.dt750_027.R1_ImpEstCorrColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_ImpEstCorrColumn), value, Me.dt750_027.R1_ImpEstCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R1_ImpEstCorrColumn), Me.dt750_027.R1_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_ImpEstPrec() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R1_ImpEstPrecColumn), Me.dt750_027.R1_ImpEstPrecColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_ImpEstPrecColumn), value, Me.dt750_027.R1_ImpEstPrecColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
