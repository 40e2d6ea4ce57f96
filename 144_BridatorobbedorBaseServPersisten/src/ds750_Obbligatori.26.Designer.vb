Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ImpSosRidRate() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidRateColumn), Me.dt750_034.ImpSosRidRateColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSosRidRateColumn), value, Me.dt750_034.ImpSosRidRateColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSosRidRate(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidRateColumn), Me.dt750_034.ImpSosRidRateColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FlagUtiCre() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.FlagUtiCreColumn), Me.dt750_034.FlagUtiCreColumn.ColumnName)
            End Get
            Set
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FlagUtiCre della tabella 750_034", value.ToString))
                    Exit Property
                End If
                MyBase.SetField(Me(Me.dt750_034.FlagUtiCreColumn), value, Me.dt750_034.FlagUtiCreColumn.ColumnName)
            End Set
        End Property
        
        Public Property SalIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIrapColumn), Me.dt750_034.SalIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SalIrapColumn), value, Me.dt750_034.SalIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIrapColumn), Me.dt750_034.SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Acc1Irap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IrapColumn), Me.dt750_034.Acc1IrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.Acc1IrapColumn), value, Me.dt750_034.Acc1IrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Acc1Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IrapColumn), Me.dt750_034.Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ49() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ49Column), Me.dt750_034.ImpSostQ49Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSostQ49Column), value, Me.dt750_034.ImpSostQ49Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ49(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ49Column), Me.dt750_034.ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Acc1Etica() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1EticaColumn), Me.dt750_034.Acc1EticaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.Acc1EticaColumn), value, Me.dt750_034.Acc1EticaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Acc1Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1EticaColumn), Me.dt750_034.Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalIVAFE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIVAFEColumn), Me.dt750_034.SalIVAFEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SalIVAFEColumn), value, Me.dt750_034.SalIVAFEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalIVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIVAFEColumn), Me.dt750_034.SalIVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Acc1IVAFE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IVAFEColumn), Me.dt750_034.Acc1IVAFEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.Acc1IVAFEColumn), value, Me.dt750_034.Acc1IVAFEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Acc1IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IVAFEColumn), Me.dt750_034.Acc1IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalIVIE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIVIEColumn), Me.dt750_034.SalIVIEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SalIVIEColumn), value, Me.dt750_034.SalIVIEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalIVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIVIEColumn), Me.dt750_034.SalIVIEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Acc1IVIE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IVIEColumn), Me.dt750_034.Acc1IVIEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.Acc1IVIEColumn), value, Me.dt750_034.Acc1IVIEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Acc1IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IVIEColumn), Me.dt750_034.Acc1IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DirCamPrinc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamPrincColumn), Me.dt750_034.DirCamPrincColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.DirCamPrincColumn), value, Me.dt750_034.DirCamPrincColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DirCamPrinc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamPrincColumn), Me.dt750_034.DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DirCamUniLoc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamUniLocColumn), Me.dt750_034.DirCamUniLocColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.DirCamUniLocColumn), value, Me.dt750_034.DirCamUniLocColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DirCamUniLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamUniLocColumn), Me.dt750_034.DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DirCamTot() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamTotColumn), Me.dt750_034.DirCamTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.DirCamTotColumn), value, Me.dt750_034.DirCamTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DirCamTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamTotColumn), Me.dt750_034.DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IvaStuE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuEColumn), Me.dt750_034.IvaStuEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.IvaStuEColumn), value, Me.dt750_034.IvaStuEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IvaStuE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuEColumn), Me.dt750_034.IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IvaStuF() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuFColumn), Me.dt750_034.IvaStuFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.IvaStuFColumn), value, Me.dt750_034.IvaStuFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IvaStuF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuFColumn), Me.dt750_034.IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IvaStuG() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuGColumn), Me.dt750_034.IvaStuGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.IvaStuGColumn), value, Me.dt750_034.IvaStuGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IvaStuG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuGColumn), Me.dt750_034.IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IvaStu() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuColumn), Me.dt750_034.IvaStuColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.IvaStuColumn), value, Me.dt750_034.IvaStuColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IvaStu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuColumn), Me.dt750_034.IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostQ8() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalSostQ8Column), Me.dt750_034.SalSostQ8Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SalSostQ8Column), value, Me.dt750_034.SalSostQ8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostQ8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalSostQ8Column), Me.dt750_034.SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ14() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ14Column), Me.dt750_034.ImpSostQ14Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSostQ14Column), value, Me.dt750_034.ImpSostQ14Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ14(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ14Column), Me.dt750_034.ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ19Man() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ19ManColumn), Me.dt750_034.ImpSostQ19ManColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSostQ19ManColumn), value, Me.dt750_034.ImpSostQ19ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ19Man(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ19ManColumn), Me.dt750_034.ImpSostQ19ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ19() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ19Column), Me.dt750_034.ImpSostQ19Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSostQ19Column), value, Me.dt750_034.ImpSostQ19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ19Column), Me.dt750_034.ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ24() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ24Column), Me.dt750_034.ImpSostQ24Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSostQ24Column), value, Me.dt750_034.ImpSostQ24Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ24Column), Me.dt750_034.ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
