Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_301Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ProfProFis() As String
            Get
                ' Each getter passes the column's current value and that same column's name, both
                ' from one column object. If a copied accessor names a different column in one
                ' argument, the value and the name given to the base helper stop matching.
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.ProfProFisColumn), Me.dtBIL_301.ProfProFisColumn.ColumnName)
            End Get
            Set
                ' The setter follows the same rule as the getter: the value and the name must come
                ' from the same column. The write goes through SetField, not straight into Item.
                Me.SetField(Me.Item(Me.dtBIL_301.ProfProFisColumn), value, Me.dtBIL_301.ProfProFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProfIndFis() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.ProfIndFisColumn), Me.dtBIL_301.ProfIndFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.ProfIndFisColumn), value, Me.dtBIL_301.ProfIndFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProfCapFis() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.ProfCapFisColumn), Me.dtBIL_301.ProfCapFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.ProfCapFisColumn), value, Me.dtBIL_301.ProfCapFisColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' ProfPreTel and ProfNumTel are stored apart, and this class never joins them into one
        ''' value or splits one value into them.
        ''' </summary>
        Public Property ProfPreTel() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.ProfPreTelColumn), Me.dtBIL_301.ProfPreTelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.ProfPreTelColumn), value, Me.dtBIL_301.ProfPreTelColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProfNumTel() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.ProfNumTelColumn), Me.dtBIL_301.ProfNumTelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.ProfNumTelColumn), value, Me.dtBIL_301.ProfNumTelColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProfEMail() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.ProfEMailColumn), Me.dtBIL_301.ProfEMailColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.ProfEMailColumn), value, Me.dtBIL_301.ProfEMailColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Sys_NumArc is a String even though Sys_Identity and Sys_NumDic are Integer. The three
        ''' are read and written independently, and none is derived from another here.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.Sys_NumArcColumn), Me.dtBIL_301.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.Sys_NumArcColumn), value, Me.dtBIL_301.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Sys_Identity and Sys_NumDic are the only Integer fields in this row and the only ones
        ''' read through GetFieldInt. Changing either column's type means changing both the property
        ''' type and the helper it calls.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(Me.dtBIL_301.Sys_IdentityColumn), Me.dtBIL_301.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.Sys_IdentityColumn), value, Me.dtBIL_301.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(Me.dtBIL_301.Sys_NumDicColumn), Me.dtBIL_301.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.Sys_NumDicColumn), value, Me.dtBIL_301.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property Telefono() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.TelefonoColumn), Me.dtBIL_301.TelefonoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.TelefonoColumn), value, Me.dtBIL_301.TelefonoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Telefono, ProfTelefono, ProfPreTel and ProfNumTel are four separate columns. Setting one
        ''' here never updates the others, so a caller that needs them in step must write each one.
        ''' </summary>
        Public Property ProfTelefono() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.ProfTelefonoColumn), Me.dtBIL_301.ProfTelefonoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.ProfTelefonoColumn), value, Me.dtBIL_301.ProfTelefonoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The CodFis fields are plain Strings with no length or format check here. Whatever is
        ''' assigned, including Nothing or an empty string, goes to SetField as given.
        ''' </summary>
        Public Property CodFisAmm() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.CodFisAmmColumn), Me.dtBIL_301.CodFisAmmColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.CodFisAmmColumn), value, Me.dtBIL_301.CodFisAmmColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodComResAmm and ComResAmm are separate columns, and writing one leaves the other
        ''' unchanged. Keeping them consistent is up to the caller, and the same holds for the Liq
        ''' and ColleLiqui1 groups.
        ''' </summary>
        Public Property CodComResAmm() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.CodComResAmmColumn), Me.dtBIL_301.CodComResAmmColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.CodComResAmmColumn), value, Me.dtBIL_301.CodComResAmmColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmm() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.ComResAmmColumn), Me.dtBIL_301.ComResAmmColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.ComResAmmColumn), value, Me.dtBIL_301.ComResAmmColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmm() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.PrResAmmColumn), Me.dtBIL_301.PrResAmmColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.PrResAmmColumn), value, Me.dtBIL_301.PrResAmmColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The Cap fields are Strings and are never converted to a number here, so leading zeros in
        ''' an assigned value are passed on as written.
        ''' </summary>
        Public Property CapResAmm() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.CapResAmmColumn), Me.dtBIL_301.CapResAmmColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.CapResAmmColumn), value, Me.dtBIL_301.CapResAmmColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmm() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.IndResAmmColumn), Me.dtBIL_301.IndResAmmColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.IndResAmmColumn), value, Me.dtBIL_301.IndResAmmColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmm() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.TelefonoAmmColumn), Me.dtBIL_301.TelefonoAmmColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.TelefonoAmmColumn), value, Me.dtBIL_301.TelefonoAmmColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The EMail fields are stored without any validation in this class, and the text is handed
        ''' to SetField unchanged.
        ''' </summary>
        Public Property EMailAmm() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.EMailAmmColumn), Me.dtBIL_301.EMailAmmColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.EMailAmmColumn), value, Me.dtBIL_301.EMailAmmColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodFisLiq() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.CodFisLiqColumn), Me.dtBIL_301.CodFisLiqColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.CodFisLiqColumn), value, Me.dtBIL_301.CodFisLiqColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' As in the Amm group, CodComResLiq and ComResLiq are written independently of each other.
        ''' </summary>
        Public Property CodComResLiq() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.CodComResLiqColumn), Me.dtBIL_301.CodComResLiqColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.CodComResLiqColumn), value, Me.dtBIL_301.CodComResLiqColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComResLiq() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.ComResLiqColumn), Me.dtBIL_301.ComResLiqColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.ComResLiqColumn), value, Me.dtBIL_301.ComResLiqColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrResLiq() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.PrResLiqColumn), Me.dtBIL_301.PrResLiqColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.PrResLiqColumn), value, Me.dtBIL_301.PrResLiqColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapResLiq() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.CapResLiqColumn), Me.dtBIL_301.CapResLiqColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.CapResLiqColumn), value, Me.dtBIL_301.CapResLiqColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndResLiq() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.IndResLiqColumn), Me.dtBIL_301.IndResLiqColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.IndResLiqColumn), value, Me.dtBIL_301.IndResLiqColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoLiq() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.TelefonoLiqColumn), Me.dtBIL_301.TelefonoLiqColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.TelefonoLiqColumn), value, Me.dtBIL_301.TelefonoLiqColumn.ColumnName)
            End Set
        End Property
        
        Public Property EMailLiq() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.EMailLiqColumn), Me.dtBIL_301.EMailLiqColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.EMailLiqColumn), value, Me.dtBIL_301.EMailLiqColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The ColleLiqui1 properties mirror the Liq properties field for field, and each one maps
        ''' to bridator own column. A value set on one group is never copied to the other.
        ''' </summary>
        Public Property CodFisColleLiqui1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.CodFisColleLiqui1Column), Me.dtBIL_301.CodFisColleLiqui1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.CodFisColleLiqui1Column), value, Me.dtBIL_301.CodFisColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodComResColleLiqui1 and ComResColleLiqui1 follow the same rule: neither is filled in
        ''' from the other.
        ''' </summary>
        Public Property CodComResColleLiqui1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.CodComResColleLiqui1Column), Me.dtBIL_301.CodComResColleLiqui1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.CodComResColleLiqui1Column), value, Me.dtBIL_301.CodComResColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResColleLiqui1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.ComResColleLiqui1Column), Me.dtBIL_301.ComResColleLiqui1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.ComResColleLiqui1Column), value, Me.dtBIL_301.ComResColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResColleLiqui1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.PrResColleLiqui1Column), Me.dtBIL_301.PrResColleLiqui1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.PrResColleLiqui1Column), value, Me.dtBIL_301.PrResColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResColleLiqui1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.CapResColleLiqui1Column), Me.dtBIL_301.CapResColleLiqui1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.CapResColleLiqui1Column), value, Me.dtBIL_301.CapResColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResColleLiqui1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.IndResColleLiqui1Column), Me.dtBIL_301.IndResColleLiqui1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.IndResColleLiqui1Column), value, Me.dtBIL_301.IndResColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoColleLiqui1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.TelefonoColleLiqui1Column), Me.dtBIL_301.TelefonoColleLiqui1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.TelefonoColleLiqui1Column), value, Me.dtBIL_301.TelefonoColleLiqui1Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailColleLiqui1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_301.EMailColleLiqui1Column), Me.dtBIL_301.EMailColleLiqui1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_301.EMailColleLiqui1Column), value, Me.dtBIL_301.EMailColleLiqui1Column.ColumnName)
            End Set
        End Property
    End Class
    
End Class
