Option Strict Off

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    
    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Only the sign-parameter form exists for this column, so this class offers no setter for
        ''' I_EccVersVS. The flag is passed to GetFieldDec unchanged, and what it does to the value
        ''' is decided there.
        ''' </summary>
        Public ReadOnly Property I_EccVersVS(ByVal bolNegative As Boolean) As Decimal
            Get
                ' The same column object is used to index the row and to supply the name. The
                ' value and the name passed to GetFieldDec therefore always refer to the same
                ' column, even if the column is renamed. Reading a deleted row through the indexer
                ' throws a DeletedRowInaccessibleException before GetFieldDec runs.
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_EccVersVSColumn), Me.dt750_035.I_EccVersVSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The parameterless getter always passes False, so I_EccVersTS and I_EccVersTS(False)
        ''' return the same value. Callers that want the other sign must use the overload.
        ''' </summary>
        Public Property I_EccVersTS() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_EccVersTSColumn), Me.dt750_035.I_EccVersTSColumn.ColumnName, False)
            End Get
            Set
                ' Writes go through SetField rather than assigning to the row indexer directly.
                ' Whatever SetField does on a write applies to every amount in this class.
                ' Assigning through Me(column) elsewhere skips it.
                MyBase.SetField(Me(Me.dt750_035.I_EccVersTSColumn), value, Me.dt750_035.I_EccVersTSColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' In VB the two properties are told apart only by their parameter lists. I_EccVersTS(True)
        ''' binds here and I_EccVersTS binds to the property above. This overload has no Set, so an
        ''' assignment written with the argument does not compile.
        ''' </summary>
        Public ReadOnly Property I_EccVersTS(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_EccVersTSColumn), Me.dt750_035.I_EccVersTSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_EccVers50() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_EccVers50Column), Me.dt750_035.I_EccVers50Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_EccVers50Column), value, Me.dt750_035.I_EccVers50Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_EccVers50(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_EccVers50Column), Me.dt750_035.I_EccVers50Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Same pattern as I_EccVersTS: the plain getter reads with False and the setter writes
        ''' through SetField. The value is read and written as stored; nothing here computes it from
        ''' other columns.
        ''' </summary>
        Public Property I_TotSaldo() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_TotSaldoColumn), Me.dt750_035.I_TotSaldoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_TotSaldoColumn), value, Me.dt750_035.I_TotSaldoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The result depends on bolNegative, so code that compares or sums amounts must pass the
        ''' same flag to every accessor it combines. Mixing I_TotSaldo(True) with a plain getter
        ''' mixes sign conventions.
        ''' </summary>
        Public ReadOnly Property I_TotSaldo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_TotSaldoColumn), Me.dt750_035.I_TotSaldoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_Acc2Etica() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2EticaColumn), Me.dt750_035.I_Acc2EticaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_Acc2EticaColumn), value, Me.dt750_035.I_Acc2EticaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_Acc2Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2EticaColumn), Me.dt750_035.I_Acc2EticaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_Acc2IVAFE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2IVAFEColumn), Me.dt750_035.I_Acc2IVAFEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_Acc2IVAFEColumn), value, Me.dt750_035.I_Acc2IVAFEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_Acc2IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2IVAFEColumn), Me.dt750_035.I_Acc2IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_Acc2IVIE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2IVIEColumn), Me.dt750_035.I_Acc2IVIEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_Acc2IVIEColumn), value, Me.dt750_035.I_Acc2IVIEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_Acc2IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2IVIEColumn), Me.dt750_035.I_Acc2IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_Tot2Acc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Tot2AccColumn), Me.dt750_035.I_Tot2AccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_Tot2AccColumn), value, Me.dt750_035.I_Tot2AccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_Tot2Acc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Tot2AccColumn), Me.dt750_035.I_Tot2AccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_DirCamVersSede() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_DirCamVersSedeColumn), Me.dt750_035.I_DirCamVersSedeColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_DirCamVersSedeColumn), value, Me.dt750_035.I_DirCamVersSedeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_DirCamVersSede(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_DirCamVersSedeColumn), Me.dt750_035.I_DirCamVersSedeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' From here on, the *_Comp properties follow the same pair layout. Each reads and writes
        ''' only bridator own column; none reads another property of the row.
        ''' </summary>
        Public Property Irap_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Irap_CompColumn), Me.dt750_035.Irap_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.Irap_CompColumn), value, Me.dt750_035.Irap_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Irap_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Irap_CompColumn), Me.dt750_035.Irap_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.T_CompColumn), Me.dt750_035.T_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.T_CompColumn), value, Me.dt750_035.T_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.T_CompColumn), Me.dt750_035.T_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TSez7_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.TSez7_CompColumn), Me.dt750_035.TSez7_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.TSez7_CompColumn), value, Me.dt750_035.TSez7_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TSez7_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.TSez7_CompColumn), Me.dt750_035.TSez7_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MSez7_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.MSez7_CompColumn), Me.dt750_035.MSez7_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.MSez7_CompColumn), value, Me.dt750_035.MSez7_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MSez7_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.MSez7_CompColumn), Me.dt750_035.MSez7_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez3_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez3_CompColumn), Me.dt750_035.QSez3_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez3_CompColumn), value, Me.dt750_035.QSez3_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez3_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez3_CompColumn), Me.dt750_035.QSez3_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez4_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez4_CompColumn), Me.dt750_035.QSez4_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez4_CompColumn), value, Me.dt750_035.QSez4_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez4_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez4_CompColumn), Me.dt750_035.QSez4_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez6A_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6A_CompColumn), Me.dt750_035.QSez6A_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez6A_CompColumn), value, Me.dt750_035.QSez6A_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez6A_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6A_CompColumn), Me.dt750_035.QSez6A_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez6BQ25c4_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ25c4_CompColumn), Me.dt750_035.QSez6BQ25c4_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez6BQ25c4_CompColumn), value, Me.dt750_035.QSez6BQ25c4_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez6BQ25c4_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ25c4_CompColumn), Me.dt750_035.QSez6BQ25c4_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez6BQ25c6_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ25c6_CompColumn), Me.dt750_035.QSez6BQ25c6_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez6BQ25c6_CompColumn), value, Me.dt750_035.QSez6BQ25c6_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez6BQ25c6_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ25c6_CompColumn), Me.dt750_035.QSez6BQ25c6_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez6BQ28_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ28_CompColumn), Me.dt750_035.QSez6BQ28_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez6BQ28_CompColumn), value, Me.dt750_035.QSez6BQ28_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez6BQ28_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ28_CompColumn), Me.dt750_035.QSez6BQ28_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Etica_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Etica_CompColumn), Me.dt750_035.Etica_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.Etica_CompColumn), value, Me.dt750_035.Etica_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Etica_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Etica_CompColumn), Me.dt750_035.Etica_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez20_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez20_CompColumn), Me.dt750_035.QSez20_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez20_CompColumn), value, Me.dt750_035.QSez20_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez20_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez20_CompColumn), Me.dt750_035.QSez20_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' QSez23AB follows the same pair layout as the *_Comp properties, despite the different
        ''' suffix.
        ''' </summary>
        Public Property QSez23AB() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez23ABColumn), Me.dt750_035.QSez23ABColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez23ABColumn), value, Me.dt750_035.QSez23ABColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez23AB(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez23ABColumn), Me.dt750_035.QSez23ABColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
