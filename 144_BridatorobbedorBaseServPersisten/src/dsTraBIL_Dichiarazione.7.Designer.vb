Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property BI2TotVar() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2TotVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2TotVarColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2TotVarColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2TotVarColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2TotVar(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2TotVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2TotVarColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2Costo() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2CostoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2CostoColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2CostoColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2CostoColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2Costo(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2CostoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2CostoColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2RivalTot() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalTotColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalTotColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2RivalTotColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2RivalTot(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalTotColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2RivalLegge() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalLeggeColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalLeggeColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalLeggeColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2RivalLeggeColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2RivalLegge(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalLeggeColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalLeggeColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2RivalEconomica() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalEconomicaColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalEconomicaColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalEconomicaColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2RivalEconomicaColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2RivalEconomica(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalEconomicaColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalEconomicaColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2AmmoTot() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2AmmoTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2AmmoTotColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2AmmoTotColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2AmmoTotColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2AmmoTot(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2AmmoTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2AmmoTotColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2SvalTot() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2SvalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2SvalTotColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2SvalTotColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2SvalTotColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2SvalTot(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2SvalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2SvalTotColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3Column
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3Column.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3Column
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3Column.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3Column
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3Column.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property Q_BI3() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.Q_BI3Column
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.Q_BI3Column.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.Q_BI3Column
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.Q_BI3Column.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property Q_BI3(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.Q_BI3Column
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.Q_BI3Column.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Incre() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3IncreColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3IncreColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3IncreColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3IncreColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Incre(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3IncreColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3IncreColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Ricla() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RiclaColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RiclaColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RiclaColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3RiclaColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Ricla(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RiclaColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RiclaColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Decre() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3DecreColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3DecreColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3DecreColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3DecreColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Decre(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3DecreColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3DecreColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Rival() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RivalColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3RivalColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Rival(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RivalColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Ammo() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AmmoColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3AmmoColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Ammo(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AmmoColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3AmmoConto() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoContoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AmmoContoColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoContoColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3AmmoContoColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3AmmoConto(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoContoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AmmoContoColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3UtiFndAmmo() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndAmmoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3UtiFndAmmoColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndAmmoColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3UtiFndAmmoColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3UtiFndAmmo(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndAmmoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3UtiFndAmmoColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3UtiFndSval() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndSvalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3UtiFndSvalColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndSvalColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3UtiFndSvalColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3UtiFndSval(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndSvalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3UtiFndSvalColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Sval() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3SvalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3SvalColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3SvalColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3SvalColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Sval(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3SvalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3SvalColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3AltreVar() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AltreVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AltreVarColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AltreVarColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3AltreVarColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3AltreVar(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AltreVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AltreVarColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3TotVar() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3TotVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3TotVarColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3TotVarColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3TotVarColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3TotVar(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3TotVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3TotVarColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Costo() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3CostoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3CostoColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3CostoColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3CostoColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Costo(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3CostoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3CostoColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3RivalTot() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RivalTotColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalTotColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3RivalTotColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3RivalTot(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RivalTotColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property

    End Class

End Class
