Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region "Proprieta estese di BaseClass"


#Region "Proprieta per colonna S5PerdLim"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna S5PerdLim, gestendo i casi di NULL
        ''' </summary>
        Public Property S5PerdLim As System.Int64
            Get
                ' Me(column) is the DataRow indexer, so it reads the row's current version. An
                ' empty column arrives here as DBNull.Value rather than Nothing, and a deleted row
                ' throws before GetFieldlong is reached. The column name is passed separately from
                ' the value because the helper receives only the raw object, not the column.
                Return Me.GetFieldlong(Me(Me.dt750_027.S5PerdLimColumn), _
                                        Me.dt750_027.S5PerdLimColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                ' The current cell content, the new value and the column name all go to SetField,
                ' which decides how the value is stored. This setter does no conversion or range
                ' check of bridator own, so any Int64 is passed through.
                Me.SetField(Me(Me.dt750_027.S5PerdLimColumn), _
                            value, _
                            Me.dt750_027.S5PerdLimColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna S5PerdLim
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property S5PerdLim(ByVal bolNegative As Boolean) As System.Int64
            Get
                ' This read-only overload differs from the plain property only in the flag. The
                ' parameterless getter always passes False, so S5PerdLim and S5PerdLim(False)
                ' return the same value. There is no setter on this overload, so writes always go
                ' through the parameterless property.
                Return Me.GetFieldlong(Me(Me.dt750_027.S5PerdLimColumn), _
                                        Me.dt750_027.S5PerdLimColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna CalcS6PerdPiena"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna CalcS6PerdPiena, gestendo i casi di NULL
        ''' </summary>
        Public Property CalcS6PerdPiena As System.Int16
            Get
                ' The flag columns are Int16 and use GetFieldShort. The amount columns are Int64
                ' and use GetFieldlong. Changing a column's type in the table means switching the
                ' helper and the property type together.
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcS6PerdPienaColumn), _
                                        Me.dt750_027.CalcS6PerdPienaColumn.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                ' Unlike Calc_Perd_Ires, this setter applies no range check, so any Int16 value
                ' reaches SetField unchanged.
                Me.SetField(Me(Me.dt750_027.CalcS6PerdPienaColumn), _
                            value, _
                            Me.dt750_027.CalcS6PerdPienaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Proprieta per colonna S6PerdPiena"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna S6PerdPiena, gestendo i casi di NULL
        ''' </summary>
        Public Property S6PerdPiena As System.Int64
            Get
                ' Same pairing as S5PerdLim: the plain getter passes False, and the overload below
                ' forwards the caller's flag.
                Return Me.GetFieldlong(Me(Me.dt750_027.S6PerdPienaColumn), _
                                        Me.dt750_027.S6PerdPienaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.S6PerdPienaColumn), _
                            value, _
                            Me.dt750_027.S6PerdPienaColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna S6PerdPiena
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property S6PerdPiena(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S6PerdPienaColumn), _
                                        Me.dt750_027.S6PerdPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_MaggCorrRF"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_MaggCorrRF, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_MaggCorrRF As System.Int64
            Get
                ' The RS_MaggCorr and RS_Imposta pairs for RF, RG, RE and RQ80 all follow the same
                ' pattern: an Int64 read with False, a write through SetField, and a negative-read
                ' overload. A new pair added here should keep the same three members so callers
                ' can use them uniformly.
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRFColumn), _
                                        Me.dt750_027.RS_MaggCorrRFColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_MaggCorrRFColumn), _
                            value, _
                            Me.dt750_027.RS_MaggCorrRFColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_MaggCorrRF
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_MaggCorrRF(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRFColumn), _
                                        Me.dt750_027.RS_MaggCorrRFColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_ImpostaRF"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_ImpostaRF, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_ImpostaRF As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRFColumn), _
                                        Me.dt750_027.RS_ImpostaRFColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_ImpostaRFColumn), _
                            value, _
                            Me.dt750_027.RS_ImpostaRFColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_ImpostaRF
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_ImpostaRF(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRFColumn), _
                                        Me.dt750_027.RS_ImpostaRFColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_MaggCorrRG"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_MaggCorrRG, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_MaggCorrRG As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRGColumn), _
                                        Me.dt750_027.RS_MaggCorrRGColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_MaggCorrRGColumn), _
                            value, _
                            Me.dt750_027.RS_MaggCorrRGColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_MaggCorrRG
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_MaggCorrRG(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRGColumn), _
                                        Me.dt750_027.RS_MaggCorrRGColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_ImpostaRG"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_ImpostaRG, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_ImpostaRG As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRGColumn), _
                                        Me.dt750_027.RS_ImpostaRGColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_ImpostaRGColumn), _
                            value, _
                            Me.dt750_027.RS_ImpostaRGColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_ImpostaRG
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_ImpostaRG(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRGColumn), _
                                        Me.dt750_027.RS_ImpostaRGColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_MaggCorrRE"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_MaggCorrRE, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_MaggCorrRE As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrREColumn), _
                                        Me.dt750_027.RS_MaggCorrREColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_MaggCorrREColumn), _
                            value, _
                            Me.dt750_027.RS_MaggCorrREColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_MaggCorrRE
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_MaggCorrRE(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrREColumn), _
                                        Me.dt750_027.RS_MaggCorrREColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_ImpostaRE"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_ImpostaRE, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_ImpostaRE As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaREColumn), _
                                        Me.dt750_027.RS_ImpostaREColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_ImpostaREColumn), _
                            value, _
                            Me.dt750_027.RS_ImpostaREColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_ImpostaRE
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_ImpostaRE(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaREColumn), _
                                        Me.dt750_027.RS_ImpostaREColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_MaggCorrRQ80"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_MaggCorrRQ80, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_MaggCorrRQ80 As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRQ80Column), _
                                        Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_MaggCorrRQ80Column), _
                            value, _
                            Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_MaggCorrRQ80
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_MaggCorrRQ80(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_MaggCorrRQ80Column), _
                                        Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna RS_ImpostaRQ80"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna RS_ImpostaRQ80, gestendo i casi di NULL
        ''' </summary>
        Public Property RS_ImpostaRQ80 As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRQ80Column), _
                                        Me.dt750_027.RS_ImpostaRQ80Column.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.RS_ImpostaRQ80Column), _
                            value, _
                            Me.dt750_027.RS_ImpostaRQ80Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna RS_ImpostaRQ80
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property RS_ImpostaRQ80(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.RS_ImpostaRQ80Column), _
                                        Me.dt750_027.RS_ImpostaRQ80Column.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Calc_Perd_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Calc_Perd_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Calc_Perd_Ires As System.Int16
            Get
                ' Like CalcS6PerdPiena, this flag is read through GetFieldShort, which has no
                ' bolNegative argument. Only the Int64 amounts have a negative-read overload.
                Return Me.GetFieldShort(Me(Me.dt750_027.Calc_Perd_IresColumn), _
                                        Me.dt750_027.Calc_Perd_IresColumn.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                ' Value.ToString of an Int16 yields only digits and possibly a minus sign, so the
                ' only substrings of "0|1|2" it can match are "0", "1" and "2". For example, 12
                ' gives "12" and -1 gives "-1", and neither appears in the string. Any value other
                ' than 0, 1 or 2 therefore takes the message branch. If a new allowed code is
                ' added, the literal must change too.
                If Not ("0|1|2".Contains(Value.ToString)) Then

                    ' An out-of-range value does not throw. The setter shows a modal message box
                    ' and returns, so the column keeps bridator previous value and the caller carries
                    ' on as if the assignment had worked. MsgBox needs an interactive session to
                    ' be dismissed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Perd_Ires della tabella 750_027", _
                                Value.ToString))

                Else

                    ' This line is reached only for 0, 1 or 2, so the column never receives any
                    ' other value through this property.
                    Me.SetField(Me(Me.dt750_027.Calc_Perd_IresColumn), _
                                value, _
                                Me.dt750_027.Calc_Perd_IresColumn.ColumnName)
                End If
            End Set
        End Property
#End Region

#Region "Proprieta per colonna Perd_RedditiD_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RedditiD_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RedditiD_Ires As System.Int64
            Get
                ' The Perd_Redditi, Perd_NoLimit and Perd_RH amount columns repeat the Int64
                ' pattern. Each reads bridator own column object from dt750_027, so copying a region
                ' means renaming the column in all five places: two in the getter, two in the
                ' setter and two in the overload, all of which must name the same column.
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiD_IresColumn), _
                                        Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RedditiD_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RedditiD_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RedditiD_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiD_IresColumn), _
                                        Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RedditiH_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RedditiH_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RedditiH_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiH_IresColumn), _
                                        Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RedditiH_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RedditiH_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RedditiH_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiH_IresColumn), _
                                        Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RedditiJ_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RedditiJ_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RedditiJ_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiJ_IresColumn), _
                                        Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RedditiJ_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RedditiJ_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RedditiJ_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiJ_IresColumn), _
                                        Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RedditiF_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RedditiF_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RedditiF_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiF_IresColumn), _
                                        Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RedditiF_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RedditiF_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RedditiF_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiF_IresColumn), _
                                        Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RedditiG_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RedditiG_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RedditiG_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiG_IresColumn), _
                                        Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RedditiG_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RedditiG_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RedditiG_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiG_IresColumn), _
                                        Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_NoLimitF_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_NoLimitF_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_NoLimitF_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitF_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitF_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_NoLimitF_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_NoLimitF_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitF_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_NoLimitG_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_NoLimitG_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_NoLimitG_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitG_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitG_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_NoLimitG_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_NoLimitG_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitG_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_NoLimitH_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_NoLimitH_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_NoLimitH_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitH_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitH_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_NoLimitH_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_NoLimitH_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitH_IresColumn), _
                                        Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RH_Prov_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RH_Prov_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RH_Prov_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_Prov_IresColumn), _
                                        Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RH_Prov_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RH_Prov_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RH_Prov_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                ' The overload forwards bolNegative unchanged, so reading Perd_RH_Prov_Ires(True)
                ' and Perd_RH_Prov_Ires(False) never alters the stored value. Only the returned
                ' figure differs.
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_Prov_IresColumn), _
                                        Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#Region "Proprieta per colonna Perd_RH_F_Ires"
        ''' <summary>
        ''' Restituisce o imposta il valore nella colonna Perd_RH_F_Ires, gestendo i casi di NULL
        ''' </summary>
        Public Property Perd_RH_F_Ires As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_F_IresColumn), _
                                        Me.dt750_027.Perd_RH_F_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me(Me.dt750_027.Perd_RH_F_IresColumn), _
                            value, _
                            Me.dt750_027.Perd_RH_F_IresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Restituisce il valore nella colonna Perd_RH_F_Ires
        ''' </summary>
        ''' <param name="bolNegative">Indica se ottenere il valore negativo della colonna (se il suo valore e' positivo)</param>
        Public ReadOnly Property Perd_RH_F_Ires(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_F_IresColumn), _
                                        Me.dt750_027.Perd_RH_F_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#End Region

    End Class

End Class
