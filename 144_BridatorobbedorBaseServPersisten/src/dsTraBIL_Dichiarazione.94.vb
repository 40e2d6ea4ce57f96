Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_008Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' The bolNegative flag is handed to GetFieldlong unchanged, so bridator effect on the returned
        ''' amount is decided there and not in this class.
        ''' </summary>
        Public ReadOnly Property UtiPerdTerzi(ByVal bolNegative As Boolean) As Long
            Get
                ' Me(column) reads the cell before GetFieldlong runs. On a deleted row this throws
                ' DeletedRowInaccessibleException, and a column from another table throws
                ' ArgumentException. The column object and the ColumnName passed next to it must
                ' name the same column. If one is changed without the other, a value is paired
                ' with the wrong name.
                Return Me.GetFieldlong(Me(Me.dtBIL_008.UtiPerdTerziColumn), Me.dtBIL_008.UtiPerdTerziColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Every amount in this class follows the same pattern. The parameterless property is
        ''' read/write and always passes False. The overload taking bolNegative is read-only. Both
        ''' getters call GetFieldlong with the same column, so UtiPerdGruppo and
        ''' UtiPerdGruppo(False) pass identical arguments.
        ''' </summary>
        Public Property UtiPerdGruppo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.UtiPerdGruppoColumn), Me.dtBIL_008.UtiPerdGruppoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The current cell value is read and passed to SetField together with the new
                ' value and the column name, so even a write fails on a deleted row. The setter
                ' takes no flag. A value read with bolNegative = True and assigned back here is
                ' stored exactly as it was read, without passing the flag again.
                Me.SetField(Me(Me.dtBIL_008.UtiPerdGruppoColumn), value, Me.dtBIL_008.UtiPerdGruppoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Overloading by parameter list lets callers write UtiPerdGruppo(True) for the flagged
        ''' read and UtiPerdGruppo for the plain read/write one. The same split repeats for each
        ''' Long column below, so a rename must touch both declarations.
        ''' </summary>
        Public ReadOnly Property UtiPerdGruppo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.UtiPerdGruppoColumn), Me.dtBIL_008.UtiPerdGruppoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The FILLER columns use the same accessor pair and the same column/name pairing as the
        ''' named amounts.
        ''' </summary>
        Public Property FILLER01() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.FILLER01Column), Me.dtBIL_008.FILLER01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.FILLER01Column), value, Me.dtBIL_008.FILLER01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER01(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.FILLER01Column), Me.dtBIL_008.FILLER01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER02() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.FILLER02Column), Me.dtBIL_008.FILLER02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.FILLER02Column), value, Me.dtBIL_008.FILLER02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER02(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.FILLER02Column), Me.dtBIL_008.FILLER02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER03() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.FILLER03Column), Me.dtBIL_008.FILLER03Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.FILLER03Column), value, Me.dtBIL_008.FILLER03Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER03(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.FILLER03Column), Me.dtBIL_008.FILLER03Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER04() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.FILLER04Column), Me.dtBIL_008.FILLER04Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.FILLER04Column), value, Me.dtBIL_008.FILLER04Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER04(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.FILLER04Column), Me.dtBIL_008.FILLER04Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Text columns go through GetFieldString, which takes no sign flag. Each note therefore
        ''' has a single read/write property and no overload.
        ''' </summary>
        Public Property IntroContoEcon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.IntroContoEconColumn), Me.dtBIL_008.IntroContoEconColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.IntroContoEconColumn), value, Me.dtBIL_008.IntroContoEconColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroValProd() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.IntroValProdColumn), Me.dtBIL_008.IntroValProdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.IntroValProdColumn), value, Me.dtBIL_008.IntroValProdColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroRicVenPrest() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.IntroRicVenPrestColumn), Me.dtBIL_008.IntroRicVenPrestColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.IntroRicVenPrestColumn), value, Me.dtBIL_008.IntroRicVenPrestColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Long is Int64, so an amount holds whole numbers only. Under Option Strict Off, a Double
        ''' assigned here is converted implicitly with banker's rounding: 2.5 is stored as 2 and 3.5
        ''' as 4. A value outside the Int64 range throws OverflowException during that conversion,
        ''' before SetField is reached.
        ''' </summary>
        Public Property Q_A1VenPrest() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.Q_A1VenPrestColumn), Me.dtBIL_008.Q_A1VenPrestColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.Q_A1VenPrestColumn), value, Me.dtBIL_008.Q_A1VenPrestColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_A1VenPrest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.Q_A1VenPrestColumn), Me.dtBIL_008.Q_A1VenPrestColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Each note column is independent of the amount it sits next to. Writing CommRicVenPrest
        ''' does not touch Q_A1VenPrest, and the reverse also holds.
        ''' </summary>
        Public Property CommRicVenPrest() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.CommRicVenPrestColumn), Me.dtBIL_008.CommRicVenPrestColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.CommRicVenPrestColumn), value, Me.dtBIL_008.CommRicVenPrestColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroRicVenPrestGeo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.IntroRicVenPrestGeoColumn), Me.dtBIL_008.IntroRicVenPrestGeoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.IntroRicVenPrestGeoColumn), value, Me.dtBIL_008.IntroRicVenPrestGeoColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_A1AreaGeo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.Q_A1AreaGeoColumn), Me.dtBIL_008.Q_A1AreaGeoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.Q_A1AreaGeoColumn), value, Me.dtBIL_008.Q_A1AreaGeoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_A1AreaGeo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.Q_A1AreaGeoColumn), Me.dtBIL_008.Q_A1AreaGeoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CommRicVenPrestGeo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.CommRicVenPrestGeoColumn), Me.dtBIL_008.CommRicVenPrestGeoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.CommRicVenPrestGeoColumn), value, Me.dtBIL_008.CommRicVenPrestGeoColumn.ColumnName)
            End Set
        End Property
        
        Public Property CommValProd() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.CommValProdColumn), Me.dtBIL_008.CommValProdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.CommValProdColumn), value, Me.dtBIL_008.CommValProdColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' A1 is a separate column from Q_A1VenPrest and Q_A1AreaGeo. Nothing in this class keeps
        ''' them consistent with one another, so any total between them has to be checked by the
        ''' caller.
        ''' </summary>
        Public Property A1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.A1Column), Me.dtBIL_008.A1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.A1Column), value, Me.dtBIL_008.A1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property A1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.A1Column), Me.dtBIL_008.A1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CommCostiProd() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.CommCostiProdColumn), Me.dtBIL_008.CommCostiProdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.CommCostiProdColumn), value, Me.dtBIL_008.CommCostiProdColumn.ColumnName)
            End Set
        End Property
        
        Public Property IncTabCommCosti() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.IncTabCommCostiColumn), Me.dtBIL_008.IncTabCommCostiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.IncTabCommCostiColumn), value, Me.dtBIL_008.IncTabCommCostiColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Each B amount is paired with a Var column (B6/B6Var, B7/B7Var, B8/B8Var, B9a/B9aVar).
        ''' Each has bridator own column and accessors, and assigning one never updates the other here.
        ''' </summary>
        Public Property B6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B6Column), Me.dtBIL_008.B6Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.B6Column), value, Me.dtBIL_008.B6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B6Column), Me.dtBIL_008.B6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B6Var() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B6VarColumn), Me.dtBIL_008.B6VarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.B6VarColumn), value, Me.dtBIL_008.B6VarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B6Var(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B6VarColumn), Me.dtBIL_008.B6VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B7Column), Me.dtBIL_008.B7Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.B7Column), value, Me.dtBIL_008.B7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B7Column), Me.dtBIL_008.B7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B7Var() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B7VarColumn), Me.dtBIL_008.B7VarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.B7VarColumn), value, Me.dtBIL_008.B7VarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B7Var(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B7VarColumn), Me.dtBIL_008.B7VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B8Column), Me.dtBIL_008.B8Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.B8Column), value, Me.dtBIL_008.B8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B8Column), Me.dtBIL_008.B8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B8Var() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B8VarColumn), Me.dtBIL_008.B8VarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.B8VarColumn), value, Me.dtBIL_008.B8VarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B8Var(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B8VarColumn), Me.dtBIL_008.B8VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B9a() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B9aColumn), Me.dtBIL_008.B9aColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.B9aColumn), value, Me.dtBIL_008.B9aColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B9a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B9aColumn), Me.dtBIL_008.B9aColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B9aVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B9aVarColumn), Me.dtBIL_008.B9aVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.B9aVarColumn), value, Me.dtBIL_008.B9aVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B9aVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B9aVarColumn), Me.dtBIL_008.B9aVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' B9b is declared here only with the parameterless read/write form that always passes
        ''' False. A call such as B9b(True) needs a matching overload elsewhere in the class to
        ''' compile.
        ''' </summary>
        Public Property B9b() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.B9bColumn), Me.dtBIL_008.B9bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.B9bColumn), value, Me.dtBIL_008.B9bColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
