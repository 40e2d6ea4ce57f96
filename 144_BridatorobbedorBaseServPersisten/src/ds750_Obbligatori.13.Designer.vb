Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        Public Property PerdRH_Z() As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdRH_ZColumn
                Dim Valore As Object = Me(Col)
                PerdRH_Z = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.PerdRH_ZColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property PerdRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdRH_ZColumn
                Dim Valore As Object = Me(Col)
                PerdRH_Z = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property PerdRE() As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdREColumn
                Dim Valore As Object = Me(Col)
                PerdRE = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.PerdREColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property PerdRE(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdREColumn
                Dim Valore As Object = Me(Col)
                PerdRE = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property PerdRHDiCuiIll_Z() As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdRHDiCuiIll_ZColumn
                Dim Valore As Object = Me(Col)
                PerdRHDiCuiIll_Z = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.PerdRHDiCuiIll_ZColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property PerdRHDiCuiIll_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdRHDiCuiIll_ZColumn
                Dim Valore As Object = Me(Col)
                PerdRHDiCuiIll_Z = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property S134TraspStrada() As String
            Get
                Dim Col As DataColumn = dt750_027.S134TraspStradaColumn
                Dim Valore As Object = Me(Col)
                S134TraspStrada = GetFieldString(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As String)
                Dim Col As DataColumn = dt750_027.S134TraspStradaColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property S134LimDed() As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimDedColumn
                Dim Valore As Object = Me(Col)
                S134LimDed = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.S134LimDedColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property S134LimDed(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimDedColumn
                Dim Valore As Object = Me(Col)
                S134LimDed = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property S134TotDip() As Short
            Get
                Dim Col As DataColumn = dt750_027.S134TotDipColumn
                Dim Valore As Object = Me(Col)
                S134TotDip = GetFieldShort(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Short)
                Dim Col As DataColumn = dt750_027.S134TotDipColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property S134GG() As Short
            Get
                Dim Col As DataColumn = dt750_027.S134GGColumn
                Dim Valore As Object = Me(Col)
                S134GG = GetFieldShort(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Short)
                Dim Col As DataColumn = dt750_027.S134GGColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property S134LimMaxDed() As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimMaxDedColumn
                Dim Valore As Object = Me(Col)
                S134LimMaxDed = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.S134LimMaxDedColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property S134LimMaxDed(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimMaxDedColumn
                Dim Valore As Object = Me(Col)
                S134LimMaxDed = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property S134TotRedEsFruito() As Long
            Get
                Dim Col As DataColumn = dt750_027.S134TotRedEsFruitoColumn
                Dim Valore As Object = Me(Col)
                S134TotRedEsFruito = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.S134TotRedEsFruitoColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property S134TotRedEsFruito(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.S134TotRedEsFruitoColumn
                Dim Valore As Object = Me(Col)
                S134TotRedEsFruito = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property S134LimMaxDedRes() As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimMaxDedResColumn
                Dim Valore As Object = Me(Col)
                S134LimMaxDedRes = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.S134LimMaxDedResColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property S134LimMaxDedRes(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimMaxDedResColumn
                Dim Valore As Object = Me(Col)
                S134LimMaxDedRes = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property S411() As Long
            Get
                Dim Col As DataColumn = dt750_027.S411Column
                Dim Valore As Object = Me(Col)
                S411 = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.S411Column
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property S411(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.S411Column
                Dim Valore As Object = Me(Col)
                S411 = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property Calc_Estero() As Short '0|1
            Get
                Dim Col As DataColumn = dt750_027.Calc_EsteroColumn
                Dim Valore As Object = Me(Col)
                Calc_Estero = GetFieldShort(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Short)
                If "0|1".Contains(value.ToString) Then
                    Dim Col As DataColumn = dt750_027.Calc_EsteroColumn
                    Dim Valore As Object = Me(Col)
                    SetField(Valore, value, Col.ColumnName)
                    Me(Col) = Valore
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Estero della tabella 750_027", value.ToString))
                End If
            End Set
        End Property

        Public Property R1_Anno() As String
            Get
                Dim Col As DataColumn = dt750_027.R1_AnnoColumn
                Dim Valore As Object = Me(Col)
                R1_Anno = GetFieldString(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As String)
                Dim Col As DataColumn = dt750_027.R1_AnnoColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property R1_CodEst() As String
            Get
                Dim Col As DataColumn = dt750_027.R1_CodEstColumn
                Dim Valore As Object = Me(Col)
                R1_CodEst = GetFieldString(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As String)
                Dim Col As DataColumn = dt750_027.R1_CodEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property R1_RedEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_RedEstColumn
                Dim Valore As Object = Me(Col)
                R1_RedEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R1_RedEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R1_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_RedEstColumn
                Dim Valore As Object = Me(Col)
                R1_RedEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R1_ImpEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_ImpEstColumn
                Dim Valore As Object = Me(Col)
                R1_ImpEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R1_ImpEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R1_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_ImpEstColumn
                Dim Valore As Object = Me(Col)
                R1_ImpEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R1_FigEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_FigEstColumn
                Dim Valore As Object = Me(Col)
                R1_FigEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R1_FigEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R1_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_FigEstColumn
                Dim Valore As Object = Me(Col)
                R1_FigEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R1_ImpFig() As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_ImpFigColumn
                Dim Valore As Object = Me(Col)
                R1_ImpFig = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R1_ImpFigColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R1_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_ImpFigColumn
                Dim Valore As Object = Me(Col)
                R1_ImpFig = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R1_QuaRifEst() As Short
            Get
                Dim Col As DataColumn = dt750_027.R1_QuaRifEstColumn
                Dim Valore As Object = Me(Col)
                R1_QuaRifEst = GetFieldShort(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Short)
                If "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    Dim Col As DataColumn = dt750_027.R1_QuaRifEstColumn
                    Dim Valore As Object = Me(Col)
                    SetField(Valore, value, Col.ColumnName)
                    Me(Col) = Valore
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R1_QuaRifEst della tabella 750_027", value.ToString))
                End If
            End Set
        End Property

        Public Property R2_Anno() As String
            Get
                Dim Col As DataColumn = dt750_027.R2_AnnoColumn
                Dim Valore As Object = Me(Col)
                R2_Anno = GetFieldString(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As String)
                Dim Col As DataColumn = dt750_027.R2_AnnoColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property R2_CodEst() As String
            Get
                Dim Col As DataColumn = dt750_027.R2_CodEstColumn
                Dim Valore As Object = Me(Col)
                R2_CodEst = GetFieldString(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As String)
                Dim Col As DataColumn = dt750_027.R2_CodEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property R2_RedEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_RedEstColumn
                Dim Valore As Object = Me(Col)
                R2_RedEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R2_RedEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R2_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_RedEstColumn
                Dim Valore As Object = Me(Col)
                R2_RedEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R2_ImpEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_ImpEstColumn
                Dim Valore As Object = Me(Col)
                R2_ImpEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R2_ImpEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R2_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_ImpEstColumn
                Dim Valore As Object = Me(Col)
                R2_ImpEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R2_FigEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_FigEstColumn
                Dim Valore As Object = Me(Col)
                R2_FigEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R2_FigEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R2_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_FigEstColumn
                Dim Valore As Object = Me(Col)
                R2_FigEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R2_ImpFig() As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_ImpFigColumn
                Dim Valore As Object = Me(Col)
                R2_ImpFig = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R2_ImpFigColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R2_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_ImpFigColumn
                Dim Valore As Object = Me(Col)
                R2_ImpFig = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

    End Class

End Class
