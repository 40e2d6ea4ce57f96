Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Only the read-only form with an explicit bolNegative flag is declared for LavAut here.
        ''' Callers must pass the flag.
        ''' </summary>
        Public Overloads ReadOnly Property LavAut(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.LavAutColumn), Me.dt750_027.LavAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The parameterless getter is exactly the bolNegative overload called with False. Both
        ''' read the same column, so a value stored through this setter comes back unchanged from
        ''' Allev(False).
        ''' </summary>
        Public Overloads Property Allev() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AllevColumn), Me.dt750_027.AllevColumn.ColumnName, False)
            End Get
            Set
                ' The value is stored as given, sign included. The bolNegative flag exists only on
                ' the read side.
                Me.SetField(Me(Me.dt750_027.AllevColumn), value, Me.dt750_027.AllevColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only because the flag only changes how the stored value is returned. There is no
        ''' way to store a value through this overload.
        ''' </summary>
        Public Overloads ReadOnly Property Allev(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AllevColumn), Me.dt750_027.AllevColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PartImpresa() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartImpresaColumn), Me.dt750_027.PartImpresaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PartImpresaColumn), value, Me.dt750_027.PartImpresaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PartImpresa(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartImpresaColumn), Me.dt750_027.PartImpresaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PartAssPro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartAssProColumn), Me.dt750_027.PartAssProColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PartAssProColumn), value, Me.dt750_027.PartAssProColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PartAssPro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartAssProColumn), Me.dt750_027.PartAssProColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PartSocSempl() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartSocSemplColumn), Me.dt750_027.PartSocSemplColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PartSocSemplColumn), value, Me.dt750_027.PartSocSemplColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PartSocSempl(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartSocSemplColumn), Me.dt750_027.PartSocSemplColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property TotaleRid() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotaleRidColumn), Me.dt750_027.TotaleRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.TotaleRidColumn), value, Me.dt750_027.TotaleRidColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property TotaleRid(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotaleRidColumn), Me.dt750_027.TotaleRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This is the only column in the row with a value check. All the Long properties accept
        ''' any value.
        ''' </summary>
        Public Property Calc_Perd() As Short
            Get
                ' This getter has no bolNegative overload, unlike the Long columns.
                Return Me.GetFieldShort(Me(Me.dt750_027.Calc_PerdColumn), Me.dt750_027.Calc_PerdColumn.ColumnName)
            End Get
            Set
                ' The substring test accepts exactly 0, 1 and 2. Any other Short either is a
                ' different single digit or prints as two or more characters ("12", "-1", "10"),
                ' and none of those appear in "0|1|2". For example, 1 gives "1", which is found,
                ' and 12 gives "12", which is not.
                If ("0|1|2".Contains(value.ToString) = False) Then
                    ' A rejected value shows a modal message naming the value, column and table.
                    ' No exception is raised, so a caller cannot tell the write was refused except
                    ' by reading the property back.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Perd della tabella 750_027", value.ToString))
                    ' Leaving here skips SetField, so the column keeps bridator previous value.
                    Exit Property
                End If
                ' This line is reached only for 0, 1 or 2.
                Me.SetField(Me(Me.dt750_027.Calc_PerdColumn), value, Me.dt750_027.Calc_PerdColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other Long setters, this accepts any value, including negatives and zero,
        ''' without a check.
        ''' </summary>
        Public Overloads Property Perd_RedditiD() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiDColumn), Me.dt750_027.Perd_RedditiDColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RedditiDColumn), value, Me.dt750_027.Perd_RedditiDColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This returns the same column as Perd_RedditiD(); the two differ only when bolNegative is
        ''' True.
        ''' </summary>
        Public Overloads ReadOnly Property Perd_RedditiD(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiDColumn), Me.dt750_027.Perd_RedditiDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_RedditiH() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiHColumn), Me.dt750_027.Perd_RedditiHColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RedditiHColumn), value, Me.dt750_027.Perd_RedditiHColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_RedditiH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiHColumn), Me.dt750_027.Perd_RedditiHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_RedditiJ() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiJColumn), Me.dt750_027.Perd_RedditiJColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RedditiJColumn), value, Me.dt750_027.Perd_RedditiJColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_RedditiJ(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiJColumn), Me.dt750_027.Perd_RedditiJColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_RedditiF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiFColumn), Me.dt750_027.Perd_RedditiFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RedditiFColumn), value, Me.dt750_027.Perd_RedditiFColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_RedditiF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiFColumn), Me.dt750_027.Perd_RedditiFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_RedditiG() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiGColumn), Me.dt750_027.Perd_RedditiGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RedditiGColumn), value, Me.dt750_027.Perd_RedditiGColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_RedditiG(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiGColumn), Me.dt750_027.Perd_RedditiGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The Perd_ZFU_F/G/H and Perd_NoLimitF/G/H pairs follow the same rule: the parameterless
        ''' getter equals the bolNegative overload called with False.
        ''' </summary>
        Public Overloads Property Perd_ZFU_F() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_FColumn), Me.dt750_027.Perd_ZFU_FColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_ZFU_FColumn), value, Me.dt750_027.Perd_ZFU_FColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_ZFU_F(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_FColumn), Me.dt750_027.Perd_ZFU_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_ZFU_G() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_GColumn), Me.dt750_027.Perd_ZFU_GColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_ZFU_GColumn), value, Me.dt750_027.Perd_ZFU_GColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_ZFU_G(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_GColumn), Me.dt750_027.Perd_ZFU_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_ZFU_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_HColumn), Me.dt750_027.Perd_ZFU_HColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_ZFU_HColumn), value, Me.dt750_027.Perd_ZFU_HColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_ZFU_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_HColumn), Me.dt750_027.Perd_ZFU_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_NoLimitF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitFColumn), Me.dt750_027.Perd_NoLimitFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitFColumn), value, Me.dt750_027.Perd_NoLimitFColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_NoLimitF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitFColumn), Me.dt750_027.Perd_NoLimitFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_NoLimitG() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitGColumn), Me.dt750_027.Perd_NoLimitGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitGColumn), value, Me.dt750_027.Perd_NoLimitGColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_NoLimitG(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitGColumn), Me.dt750_027.Perd_NoLimitGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_NoLimitH() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitHColumn), Me.dt750_027.Perd_NoLimitHColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitHColumn), value, Me.dt750_027.Perd_NoLimitHColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_NoLimitH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitHColumn), Me.dt750_027.Perd_NoLimitHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The Lim/Piena columns are separate fields. Writing one never updates the other.
        ''' </summary>
        Public Overloads Property PerdPrecLim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdPrecLimColumn), Me.dt750_027.PerdPrecLimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PerdPrecLimColumn), value, Me.dt750_027.PerdPrecLimColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PerdPrecLim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdPrecLimColumn), Me.dt750_027.PerdPrecLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PerdPrecPiena() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdPrecPienaColumn), Me.dt750_027.PerdPrecPienaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PerdPrecPienaColumn), value, Me.dt750_027.PerdPrecPienaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PerdPrecPiena(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdPrecPienaColumn), Me.dt750_027.PerdPrecPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PerdQuaRVLim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdQuaRVLimColumn), Me.dt750_027.PerdQuaRVLimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PerdQuaRVLimColumn), value, Me.dt750_027.PerdQuaRVLimColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PerdQuaRVLim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdQuaRVLimColumn), Me.dt750_027.PerdQuaRVLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PerdQuaRVPiena() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdQuaRVPienaColumn), Me.dt750_027.PerdQuaRVPienaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PerdQuaRVPienaColumn), value, Me.dt750_027.PerdQuaRVPienaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PerdQuaRVPiena(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdQuaRVPienaColumn), Me.dt750_027.PerdQuaRVPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This follows the same read/write and read-only pattern as the other Long columns. Bridator
        ''' value is stored as given.
        ''' </summary>
        Public Overloads Property Perd_RH_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_ProvColumn), Me.dt750_027.Perd_RH_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RH_ProvColumn), value, Me.dt750_027.Perd_RH_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_RH_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_ProvColumn), Me.dt750_027.Perd_RH_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
