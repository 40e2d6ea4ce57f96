Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_035Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property I_IvaStuF() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuFColumn), Me.dt750_035.I_IvaStuFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_IvaStuFColumn), value, Me.dt750_035.I_IvaStuFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IvaStuF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuFColumn), Me.dt750_035.I_IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_IvaStuG() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuGColumn), Me.dt750_035.I_IvaStuGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_IvaStuGColumn), value, Me.dt750_035.I_IvaStuGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IvaStuG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuGColumn), Me.dt750_035.I_IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_IvaStu() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuColumn), Me.dt750_035.I_IvaStuColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_IvaStuColumn), value, Me.dt750_035.I_IvaStuColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IvaStu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuColumn), Me.dt750_035.I_IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostQ8() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostQ8Column), Me.dt750_035.I_SalSostQ8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostQ8Column), value, Me.dt750_035.I_SalSostQ8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostQ8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostQ8Column), Me.dt750_035.I_SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ14() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ14Column), Me.dt750_035.I_ImpSostQ14Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ14Column), value, Me.dt750_035.I_ImpSostQ14Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ14(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ14Column), Me.dt750_035.I_ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ19() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ19Column), Me.dt750_035.I_ImpSostQ19Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ19Column), value, Me.dt750_035.I_ImpSostQ19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ19Column), Me.dt750_035.I_ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ24() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ24Column), Me.dt750_035.I_ImpSostQ24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ24Column), value, Me.dt750_035.I_ImpSostQ24Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ24Column), Me.dt750_035.I_ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ25c4() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ25c4Column), Me.dt750_035.I_ImpSostQ25c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ25c4Column), value, Me.dt750_035.I_ImpSostQ25c4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ25c4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ25c4Column), Me.dt750_035.I_ImpSostQ25c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ25c6() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ25c6Column), Me.dt750_035.I_ImpSostQ25c6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ25c6Column), value, Me.dt750_035.I_ImpSostQ25c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ25c6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ25c6Column), Me.dt750_035.I_ImpSostQ25c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ28() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ28Column), Me.dt750_035.I_ImpSostQ28Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ28Column), value, Me.dt750_035.I_ImpSostQ28Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ28Column), Me.dt750_035.I_ImpSostQ28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ69_1() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ69_1Column), Me.dt750_035.I_ImpSostQ69_1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ69_1Column), value, Me.dt750_035.I_ImpSostQ69_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ69_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ69_1Column), Me.dt750_035.I_ImpSostQ69_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSosNoleggio() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSosNoleggioColumn), Me.dt750_035.I_ImpSosNoleggioColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSosNoleggioColumn), value, Me.dt750_035.I_ImpSosNoleggioColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSosNoleggio(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSosNoleggioColumn), Me.dt750_035.I_ImpSosNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ92() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ92Column), Me.dt750_035.I_ImpSostQ92Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ92Column), value, Me.dt750_035.I_ImpSostQ92Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ92(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ92Column), Me.dt750_035.I_ImpSostQ92Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ93() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ93Column), Me.dt750_035.I_ImpSostQ93Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ93Column), value, Me.dt750_035.I_ImpSostQ93Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ93(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ93Column), Me.dt750_035.I_ImpSostQ93Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostT10() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT10Column), Me.dt750_035.I_SalSostT10Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostT10Column), value, Me.dt750_035.I_SalSostT10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT10Column), Me.dt750_035.I_SalSostT10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostT29() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT29Column), Me.dt750_035.I_SalSostT29Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostT29Column), value, Me.dt750_035.I_SalSostT29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT29Column), Me.dt750_035.I_SalSostT29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostT105T106() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT105T106Column), Me.dt750_035.I_SalSostT105T106Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostT105T106Column), value, Me.dt750_035.I_SalSostT105T106Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostT105T106(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT105T106Column), Me.dt750_035.I_SalSostT105T106Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostM17() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostM17Column), Me.dt750_035.I_SalSostM17Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostM17Column), value, Me.dt750_035.I_SalSostM17Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostM17Column), Me.dt750_035.I_SalSostM17Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostM18() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostM18Column), Me.dt750_035.I_SalSostM18Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostM18Column), value, Me.dt750_035.I_SalSostM18Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostM18Column), Me.dt750_035.I_SalSostM18Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SostM_SezVII() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SostM_SezVIIColumn), Me.dt750_035.I_SostM_SezVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SostM_SezVIIColumn), value, Me.dt750_035.I_SostM_SezVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SostM_SezVIIColumn), Me.dt750_035.I_SostM_SezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_EccVers09() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_EccVers09Column), Me.dt750_035.I_EccVers09Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_EccVers09Column), value, Me.dt750_035.I_EccVers09Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_EccVers09(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_EccVers09Column), Me.dt750_035.I_EccVers09Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_EccVersVS() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_EccVersVSColumn), Me.dt750_035.I_EccVersVSColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_EccVersVSColumn), value, Me.dt750_035.I_EccVersVSColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
