Option Strict Off
Option Explicit On

Partial Public Class ds750_097
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property U7IvaSal(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IvaSalColumn), Me.dt750_097.U7IvaSalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U7IresAcc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IresAccColumn), Me.dt750_097.U7IresAccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U7IresAccColumn), value, Me.dt750_097.U7IresAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U7IresAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IresAccColumn), Me.dt750_097.U7IresAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U7IresSal() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IresSalColumn), Me.dt750_097.U7IresSalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U7IresSalColumn), value, Me.dt750_097.U7IresSalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U7IresSal(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IresSalColumn), Me.dt750_097.U7IresSalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U7ImpSost() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7ImpSostColumn), Me.dt750_097.U7ImpSostColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U7ImpSostColumn), value, Me.dt750_097.U7ImpSostColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U7ImpSost(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7ImpSostColumn), Me.dt750_097.U7ImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U7Irap() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IrapColumn), Me.dt750_097.U7IrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U7IrapColumn), value, Me.dt750_097.U7IrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U7Irap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IrapColumn), Me.dt750_097.U7IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U7Prec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7PrecColumn), Me.dt750_097.U7PrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U7PrecColumn), value, Me.dt750_097.U7PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U7Prec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7PrecColumn), Me.dt750_097.U7PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U8() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U8Column), Me.dt750_097.U8Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U8Column), value, Me.dt750_097.U8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U8(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U8Column), Me.dt750_097.U8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U8Prec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U8PrecColumn), Me.dt750_097.U8PrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U8PrecColumn), value, Me.dt750_097.U8PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U8Prec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U8PrecColumn), Me.dt750_097.U8PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U9c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9c1Column), Me.dt750_097.U9c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U9c1Column), value, Me.dt750_097.U9c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U9c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9c1Column), Me.dt750_097.U9c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U9c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9c3Column), Me.dt750_097.U9c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U9c3Column), value, Me.dt750_097.U9c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U9c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9c3Column), Me.dt750_097.U9c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U9Prec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9PrecColumn), Me.dt750_097.U9PrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U9PrecColumn), value, Me.dt750_097.U9PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U9Prec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9PrecColumn), Me.dt750_097.U9PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U10() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U10Column), Me.dt750_097.U10Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U10Column), value, Me.dt750_097.U10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U10(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U10Column), Me.dt750_097.U10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U11() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U11Column), Me.dt750_097.U11Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U11Column), value, Me.dt750_097.U11Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U11Column), Me.dt750_097.U11Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U11Prec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U11PrecColumn), Me.dt750_097.U11PrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U11PrecColumn), value, Me.dt750_097.U11PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U11Prec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U11PrecColumn), Me.dt750_097.U11PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U12() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U12Column), Me.dt750_097.U12Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U12Column), value, Me.dt750_097.U12Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U12Column), Me.dt750_097.U12Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U12daF24() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U12daF24Column), Me.dt750_097.U12daF24Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U12daF24Column), value, Me.dt750_097.U12daF24Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U12daF24(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U12daF24Column), Me.dt750_097.U12daF24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic1Column), Me.dt750_097.U17DiCuic1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic1Column), value, Me.dt750_097.U17DiCuic1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic1Column), Me.dt750_097.U17DiCuic1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic2Column), Me.dt750_097.U17DiCuic2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic2Column), value, Me.dt750_097.U17DiCuic2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic2Column), Me.dt750_097.U17DiCuic2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic3Column), Me.dt750_097.U17DiCuic3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic3Column), value, Me.dt750_097.U17DiCuic3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic3Column), Me.dt750_097.U17DiCuic3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic4() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic4Column), Me.dt750_097.U17DiCuic4Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic4Column), value, Me.dt750_097.U17DiCuic4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic4Column), Me.dt750_097.U17DiCuic4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic5() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic5Column), Me.dt750_097.U17DiCuic5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic5Column), value, Me.dt750_097.U17DiCuic5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic5Column), Me.dt750_097.U17DiCuic5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic6() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic6Column), Me.dt750_097.U17DiCuic6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic6Column), value, Me.dt750_097.U17DiCuic6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic6Column), Me.dt750_097.U17DiCuic6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic7() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic7Column), Me.dt750_097.U17DiCuic7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic7Column), value, Me.dt750_097.U17DiCuic7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic7Column), Me.dt750_097.U17DiCuic7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic8() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic8Column), Me.dt750_097.U17DiCuic8Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic8Column), value, Me.dt750_097.U17DiCuic8Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
