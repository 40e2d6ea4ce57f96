Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Imp12AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp12AltVarDimColumn), Me.dt750_040.Imp12AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Imp12AltVarDimColumn), value, Me.dt750_040.Imp12AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property Imp12AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp12AltVarDimColumn), Me.dt750_040.Imp12AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Cod13AltVarDim() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod13AltVarDimColumn), Me.dt750_040.Cod13AltVarDimColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Cod13AltVarDimColumn), value, Me.dt750_040.Cod13AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        Public Property Imp13AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp13AltVarDimColumn), Me.dt750_040.Imp13AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Imp13AltVarDimColumn), value, Me.dt750_040.Imp13AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property Imp13AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp13AltVarDimColumn), Me.dt750_040.Imp13AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Cod15AltVarDim() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod15AltVarDimColumn), Me.dt750_040.Cod15AltVarDimColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Cod15AltVarDimColumn), value, Me.dt750_040.Cod15AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        Public Property Imp15AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp15AltVarDimColumn), Me.dt750_040.Imp15AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Imp15AltVarDimColumn), value, Me.dt750_040.Imp15AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property Imp15AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp15AltVarDimColumn), Me.dt750_040.Imp15AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Cod16AltVarDim() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod16AltVarDimColumn), Me.dt750_040.Cod16AltVarDimColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Cod16AltVarDimColumn), value, Me.dt750_040.Cod16AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        Public Property Imp16AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp16AltVarDimColumn), Me.dt750_040.Imp16AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Imp16AltVarDimColumn), value, Me.dt750_040.Imp16AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property Imp16AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp16AltVarDimColumn), Me.dt750_040.Imp16AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Cod19AltVarDim() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod19AltVarDimColumn), Me.dt750_040.Cod19AltVarDimColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Cod19AltVarDimColumn), value, Me.dt750_040.Cod19AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        Public Property Imp19AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp19AltVarDimColumn), Me.dt750_040.Imp19AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Imp19AltVarDimColumn), value, Me.dt750_040.Imp19AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property Imp19AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp19AltVarDimColumn), Me.dt750_040.Imp19AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Cod99AltVarDim() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod99AltVarDimColumn), Me.dt750_040.Cod99AltVarDimColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Cod99AltVarDimColumn), value, Me.dt750_040.Cod99AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        Public Property VarDivSucc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDivSuccColumn), Me.dt750_040.VarDivSuccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.VarDivSuccColumn), value, Me.dt750_040.VarDivSuccColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property VarDivSucc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDivSuccColumn), Me.dt750_040.VarDivSuccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarDimColumn), Me.dt750_040.AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.AltVarDimColumn), value, Me.dt750_040.AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarDimColumn), Me.dt750_040.AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotVarDimColumn), Me.dt750_040.TotVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.TotVarDimColumn), value, Me.dt750_040.TotVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property TotVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotVarDimColumn), Me.dt750_040.TotVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValprodVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValprodVarColumn), Me.dt750_040.ValprodVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValprodVarColumn), value, Me.dt750_040.ValprodVarColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property ValprodVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValprodVarColumn), Me.dt750_040.ValprodVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddimpDetforf() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ReddimpDetforfColumn), Me.dt750_040.ReddimpDetforfColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ReddimpDetforfColumn), value, Me.dt750_040.ReddimpDetforfColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property ReddimpDetforf(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ReddimpDetforfColumn), Me.dt750_040.ReddimpDetforfColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RetCompAltSomme() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.RetCompAltSommeColumn), Me.dt750_040.RetCompAltSommeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.RetCompAltSommeColumn), value, Me.dt750_040.RetCompAltSommeColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property RetCompAltSomme(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.RetCompAltSommeColumn), Me.dt750_040.RetCompAltSommeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IntPassivi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntPassiviColumn), Me.dt750_040.IntPassiviColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IntPassiviColumn), value, Me.dt750_040.IntPassiviColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property IntPassivi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntPassiviColumn), Me.dt750_040.IntPassiviColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValprodForf() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValprodForfColumn), Me.dt750_040.ValprodForfColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValprodForfColumn), value, Me.dt750_040.ValprodForfColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property ValprodForf(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValprodForfColumn), Me.dt750_040.ValprodForfColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CorrAgrM1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CorrAgrM1Column), Me.dt750_040.CorrAgrM1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CorrAgrM1Column), value, Me.dt750_040.CorrAgrM1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property CorrAgrM1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CorrAgrM1Column), Me.dt750_040.CorrAgrM1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AcqxProdM1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AcqxProdM1Column), Me.dt750_040.AcqxProdM1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.AcqxProdM1Column), value, Me.dt750_040.AcqxProdM1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property AcqxProdM1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AcqxProdM1Column), Me.dt750_040.AcqxProdM1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdAgrM1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdAgrM1Column), Me.dt750_040.ValProdAgrM1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdAgrM1Column), value, Me.dt750_040.ValProdAgrM1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property ValProdAgrM1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdAgrM1Column), Me.dt750_040.ValProdAgrM1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CorrAgrM2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CorrAgrM2Column), Me.dt750_040.CorrAgrM2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CorrAgrM2Column), value, Me.dt750_040.CorrAgrM2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property CorrAgrM2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CorrAgrM2Column), Me.dt750_040.CorrAgrM2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AcqxProdM2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AcqxProdM2Column), Me.dt750_040.AcqxProdM2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.AcqxProdM2Column), value, Me.dt750_040.AcqxProdM2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property AcqxProdM2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AcqxProdM2Column), Me.dt750_040.AcqxProdM2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdAgrM2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdAgrM2Column), Me.dt750_040.ValProdAgrM2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdAgrM2Column), value, Me.dt750_040.ValProdAgrM2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property ValProdAgrM2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdAgrM2Column), Me.dt750_040.ValProdAgrM2Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
