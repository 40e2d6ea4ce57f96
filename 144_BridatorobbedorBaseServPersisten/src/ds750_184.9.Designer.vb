Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property S531AltriCosti() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S531AltriCostiColumn), Me.dt750_184.S531AltriCostiColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S531AltriCostiColumn), value, Me.dt750_184.S531AltriCostiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S531AltriCosti(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S531AltriCostiColumn), Me.dt750_184.S531AltriCostiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S531CostiExtra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S531CostiExtraColumn), Me.dt750_184.S531CostiExtraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S531CostiExtraColumn), value, Me.dt750_184.S531CostiExtraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S531CostiExtra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S531CostiExtraColumn), Me.dt750_184.S531CostiExtraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S531CodFisForn() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S531CodFisFornColumn), Me.dt750_184.S531CodFisFornColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S531CodFisFornColumn), value, Me.dt750_184.S531CodFisFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property S531Comma10b() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S531Comma10bColumn), Me.dt750_184.S531Comma10bColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S531Comma10bColumn), value, Me.dt750_184.S531Comma10bColumn.ColumnName)
            End Set
        End Property
        
        Public Property S532Beni() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532BeniColumn), Me.dt750_184.S532BeniColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532BeniColumn), value, Me.dt750_184.S532BeniColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S532Beni(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532BeniColumn), Me.dt750_184.S532BeniColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S532Personale() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532PersonaleColumn), Me.dt750_184.S532PersonaleColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532PersonaleColumn), value, Me.dt750_184.S532PersonaleColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S532Personale(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532PersonaleColumn), Me.dt750_184.S532PersonaleColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S532Ammortamenti() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532AmmortamentiColumn), Me.dt750_184.S532AmmortamentiColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532AmmortamentiColumn), value, Me.dt750_184.S532AmmortamentiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S532Ammortamenti(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532AmmortamentiColumn), Me.dt750_184.S532AmmortamentiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S532AltriCosti() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532AltriCostiColumn), Me.dt750_184.S532AltriCostiColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532AltriCostiColumn), value, Me.dt750_184.S532AltriCostiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S532AltriCosti(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532AltriCostiColumn), Me.dt750_184.S532AltriCostiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S532CostiExtra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532CostiExtraColumn), Me.dt750_184.S532CostiExtraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532CostiExtraColumn), value, Me.dt750_184.S532CostiExtraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S532CostiExtra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532CostiExtraColumn), Me.dt750_184.S532CostiExtraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S532CodFisForn() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S532CodFisFornColumn), Me.dt750_184.S532CodFisFornColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532CodFisFornColumn), value, Me.dt750_184.S532CodFisFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property S532Comma10b() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S532Comma10bColumn), Me.dt750_184.S532Comma10bColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532Comma10bColumn), value, Me.dt750_184.S532Comma10bColumn.ColumnName)
            End Set
        End Property
        
        Public Property S491CodZES() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S491CodZESColumn), Me.dt750_184.S491CodZESColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S491CodZESColumn), value, Me.dt750_184.S491CodZESColumn.ColumnName)
            End Set
        End Property
        
        Public Property S491PerImp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S491PerImpColumn), Me.dt750_184.S491PerImpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S491PerImpColumn), value, Me.dt750_184.S491PerImpColumn.ColumnName)
            End Set
        End Property
        
        Public Property S491Reddito() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S491RedditoColumn), Me.dt750_184.S491RedditoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S491RedditoColumn), value, Me.dt750_184.S491RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S491Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S491RedditoColumn), Me.dt750_184.S491RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S492CodZES() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S492CodZESColumn), Me.dt750_184.S492CodZESColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S492CodZESColumn), value, Me.dt750_184.S492CodZESColumn.ColumnName)
            End Set
        End Property
        
        Public Property S492PerImp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S492PerImpColumn), Me.dt750_184.S492PerImpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S492PerImpColumn), value, Me.dt750_184.S492PerImpColumn.ColumnName)
            End Set
        End Property
        
        Public Property S492Reddito() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S492RedditoColumn), Me.dt750_184.S492RedditoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S492RedditoColumn), value, Me.dt750_184.S492RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S492Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S492RedditoColumn), Me.dt750_184.S492RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S44DedAceCredDaRest() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S44DedAceCredDaRestColumn), Me.dt750_184.S44DedAceCredDaRestColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S44DedAceCredDaRestColumn), value, Me.dt750_184.S44DedAceCredDaRestColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S44DedAceCredDaRest(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S44DedAceCredDaRestColumn), Me.dt750_184.S44DedAceCredDaRestColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S45RecACEInn() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S45RecACEInnColumn), Me.dt750_184.S45RecACEInnColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S45RecACEInnColumn), value, Me.dt750_184.S45RecACEInnColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S45RecACEInn(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S45RecACEInnColumn), Me.dt750_184.S45RecACEInnColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S45ParIva() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S45ParIvaColumn), Me.dt750_184.S45ParIvaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S45ParIvaColumn), value, Me.dt750_184.S45ParIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_184.Sys_IdentityColumn), Me.dt750_184.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.Sys_IdentityColumn), value, Me.dt750_184.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_ProcessId() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_184.Sys_ProcessIdColumn), Me.dt750_184.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.Sys_ProcessIdColumn), value, Me.dt750_184.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_UserNumber() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_184.Sys_UserNumberColumn), Me.dt750_184.Sys_UserNumberColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.Sys_UserNumberColumn), value, Me.dt750_184.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
