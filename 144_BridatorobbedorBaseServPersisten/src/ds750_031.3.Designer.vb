Partial Public Class ds750_031
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_031Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property EC11_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_EccPregColumn), Me.dt750_031.EC11_EccPregColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC11_EccPregColumn), value, Me.dt750_031.EC11_EccPregColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_EccPregColumn), Me.dt750_031.EC11_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC11_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_DecColumn), Me.dt750_031.EC11_DecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC11_DecColumn), value, Me.dt750_031.EC11_DecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_DecColumn), Me.dt750_031.EC11_DecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC11_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_ValCivColumn), Me.dt750_031.EC11_ValCivColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC11_ValCivColumn), value, Me.dt750_031.EC11_ValCivColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_ValCivColumn), Me.dt750_031.EC11_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC11_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_ValFisColumn), Me.dt750_031.EC11_ValFisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC11_ValFisColumn), value, Me.dt750_031.EC11_ValFisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_ValFisColumn), Me.dt750_031.EC11_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC11_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_EccResiduaColumn), Me.dt750_031.EC11_EccResiduaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC11_EccResiduaColumn), value, Me.dt750_031.EC11_EccResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC11_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC11_EccResiduaColumn), Me.dt750_031.EC11_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC12_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_EccPregColumn), Me.dt750_031.EC12_EccPregColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC12_EccPregColumn), value, Me.dt750_031.EC12_EccPregColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC12_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_EccPregColumn), Me.dt750_031.EC12_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC12_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_DecColumn), Me.dt750_031.EC12_DecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC12_DecColumn), value, Me.dt750_031.EC12_DecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC12_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_DecColumn), Me.dt750_031.EC12_DecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC12_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_ValCivColumn), Me.dt750_031.EC12_ValCivColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC12_ValCivColumn), value, Me.dt750_031.EC12_ValCivColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC12_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_ValCivColumn), Me.dt750_031.EC12_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC12_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_ValFisColumn), Me.dt750_031.EC12_ValFisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC12_ValFisColumn), value, Me.dt750_031.EC12_ValFisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC12_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_ValFisColumn), Me.dt750_031.EC12_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC12_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_EccResiduaColumn), Me.dt750_031.EC12_EccResiduaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC12_EccResiduaColumn), value, Me.dt750_031.EC12_EccResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC12_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC12_EccResiduaColumn), Me.dt750_031.EC12_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_EccPregColumn), Me.dt750_031.EC13_EccPregColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC13_EccPregColumn), value, Me.dt750_031.EC13_EccPregColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_EccPregColumn), Me.dt750_031.EC13_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_DecColumn), Me.dt750_031.EC13_DecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC13_DecColumn), value, Me.dt750_031.EC13_DecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_DecColumn), Me.dt750_031.EC13_DecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_ValCivColumn), Me.dt750_031.EC13_ValCivColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC13_ValCivColumn), value, Me.dt750_031.EC13_ValCivColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_ValCivColumn), Me.dt750_031.EC13_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_ValFisColumn), Me.dt750_031.EC13_ValFisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC13_ValFisColumn), value, Me.dt750_031.EC13_ValFisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_ValFisColumn), Me.dt750_031.EC13_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC13_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_EccResiduaColumn), Me.dt750_031.EC13_EccResiduaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC13_EccResiduaColumn), value, Me.dt750_031.EC13_EccResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC13_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC13_EccResiduaColumn), Me.dt750_031.EC13_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_EccPregColumn), Me.dt750_031.EC14_EccPregColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC14_EccPregColumn), value, Me.dt750_031.EC14_EccPregColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_EccPregColumn), Me.dt750_031.EC14_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_DecColumn), Me.dt750_031.EC14_DecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC14_DecColumn), value, Me.dt750_031.EC14_DecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_DecColumn), Me.dt750_031.EC14_DecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_ValCiv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_ValCivColumn), Me.dt750_031.EC14_ValCivColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC14_ValCivColumn), value, Me.dt750_031.EC14_ValCivColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_ValCiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_ValCivColumn), Me.dt750_031.EC14_ValCivColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_ValFis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_ValFisColumn), Me.dt750_031.EC14_ValFisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC14_ValFisColumn), value, Me.dt750_031.EC14_ValFisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_ValFis(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_ValFisColumn), Me.dt750_031.EC14_ValFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC14_EccResidua() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_EccResiduaColumn), Me.dt750_031.EC14_EccResiduaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC14_EccResiduaColumn), value, Me.dt750_031.EC14_EccResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC14_EccResidua(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC14_EccResiduaColumn), Me.dt750_031.EC14_EccResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC15_EccPreg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC15_EccPregColumn), Me.dt750_031.EC15_EccPregColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC15_EccPregColumn), value, Me.dt750_031.EC15_EccPregColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC15_EccPreg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC15_EccPregColumn), Me.dt750_031.EC15_EccPregColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EC15_Dec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC15_DecColumn), Me.dt750_031.EC15_DecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_031.EC15_DecColumn), value, Me.dt750_031.EC15_DecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EC15_Dec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_031.EC15_DecColumn), Me.dt750_031.EC15_DecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
