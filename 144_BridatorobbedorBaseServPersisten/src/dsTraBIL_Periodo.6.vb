Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Every property in this row follows one pattern. It fetches the raw cell as Object,
        ''' passes it with the column name to a base helper, then stores _val back into the same
        ''' column. Keep the three steps and their order together when editing any accessor.
        ''' </summary>
        Public Property ProfProFis() As String
            Get
                ' Read as Object because the cell may hold DBNull rather than a String. Turning it
                ' into a String is left to GetFieldString.
                Dim _val As Object = Me(Me.dtBIL_001.ProfProFisColumn)
                ' Callers receive the helper's result, not the raw cell, so any null handling the
                ' helper applies is what they see.
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfProFisColumn.ColumnName)
                ' Writing back here means a read also assigns the column. Whatever the helper
                ' leaves in _val after the call becomes the stored value. Treat a property read as
                ' touching the row, and avoid it where the row must stay unchanged.
                Me(Me.dtBIL_001.ProfProFisColumn) = _val
                ' Returned after the write-back, so the caller's String and the stored cell both
                ' come from the same helper call.
                Return _retVal
            End Get
            Set(ByVal Value As String)
                ' The current cell is read before the new value is applied, so SetField receives
                ' both the old content and the incoming Value.
                Dim _val As Object = Me(Me.dtBIL_001.ProfProFisColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfProFisColumn.ColumnName)
                ' The column receives _val, not Value. Assigning Value directly would skip
                ' whatever SetField did to _val.
                Me(Me.dtBIL_001.ProfProFisColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same read-back and write-back pattern as ProfProFis, applied to ProfIndFisColumn.
        ''' </summary>
        Public Property ProfIndFis() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfIndFisColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfIndFisColumn.ColumnName)
                Me(Me.dtBIL_001.ProfIndFisColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                ' The old cell is fetched first here too. SetField always sees the prior content
                ' before it changes _val.
                Dim _val As Object = Me(Me.dtBIL_001.ProfIndFisColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfIndFisColumn.ColumnName)
                Me(Me.dtBIL_001.ProfIndFisColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to ProfCapFisColumn.
        ''' </summary>
        Public Property ProfCapFis() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfCapFisColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfCapFisColumn.ColumnName)
                Me(Me.dtBIL_001.ProfCapFisColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ProfCapFisColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfCapFisColumn.ColumnName)
                Me(Me.dtBIL_001.ProfCapFisColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' ProfPreTel and ProfNumTel are separate columns. Setting one never changes the other, so
        ''' callers that need both must write both.
        ''' </summary>
        Public Property ProfPreTel() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfPreTelColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfPreTelColumn.ColumnName)
                Me(Me.dtBIL_001.ProfPreTelColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ProfPreTelColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfPreTelColumn.ColumnName)
                Me(Me.dtBIL_001.ProfPreTelColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to ProfNumTelColumn.
        ''' </summary>
        Public Property ProfNumTel() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfNumTelColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfNumTelColumn.ColumnName)
                Me(Me.dtBIL_001.ProfNumTelColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ProfNumTelColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfNumTelColumn.ColumnName)
                Me(Me.dtBIL_001.ProfNumTelColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to ProfEMailColumn. No format check is made in this accessor; any
        ''' check would come from SetField.
        ''' </summary>
        Public Property ProfEMail() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfEMailColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfEMailColumn.ColumnName)
                Me(Me.dtBIL_001.ProfEMailColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ProfEMailColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfEMailColumn.ColumnName)
                Me(Me.dtBIL_001.ProfEMailColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Integer counterpart of the pattern. Reads go through GetFieldInt, and the setter passes
        ''' an Integer to SetField. Changing the property type means changing both helper calls and
        ''' the column's data type together.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Dim _val As Object = Me(Me.dtBIL_001.Sys_IdentityColumn)
                ' The Integer returned comes from GetFieldInt, not from a direct cast of the cell,
                ' so a DBNull cell does not reach a plain conversion here.
                Dim _retVal As Integer = Me.GetFieldInt(_val, Me.dtBIL_001.Sys_IdentityColumn.ColumnName)
                ' As with the String properties, reading Sys_Identity also assigns
                ' Sys_IdentityColumn.
                Me(Me.dtBIL_001.Sys_IdentityColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As Integer)
                Dim _val As Object = Me(Me.dtBIL_001.Sys_IdentityColumn)
                ' Value is passed to SetField alongside the current cell, then _val is stored. The
                ' column gets what SetField left in _val, not necessarily Value unchanged.
                Me.SetField(_val, Value, Me.dtBIL_001.Sys_IdentityColumn.ColumnName)
                Me(Me.dtBIL_001.Sys_IdentityColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Telefono is bridator own column, distinct from ProfTelefono, ProfPreTel and ProfNumTel.
        ''' Writing any one of them leaves the others as they were.
        ''' </summary>
        Public Property Telefono() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.TelefonoColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.TelefonoColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to ProfTelefonoColumn. It is independent of the ProfPreTel and
        ''' ProfNumTel pair.
        ''' </summary>
        Public Property ProfTelefono() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ProfTelefonoColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ProfTelefonoColumn.ColumnName)
                Me(Me.dtBIL_001.ProfTelefonoColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ProfTelefonoColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ProfTelefonoColumn.ColumnName)
                Me(Me.dtBIL_001.ProfTelefonoColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Start of the group of columns ending in Amm. Each is read and written on bridator own, with
        ''' no cross-field update between them.
        ''' </summary>
        Public Property CodFisAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodFisAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodFisAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CodFisAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodFisAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CodFisAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CodFisAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' CodComResAmm and ComResAmm are separate columns. Setting one does not fill in or clear
        ''' the other.
        ''' </summary>
        Public Property CodComResAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodComResAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodComResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CodComResAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodComResAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CodComResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CodComResAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to ComResAmmColumn.
        ''' </summary>
        Public Property ComResAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ComResAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ComResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.ComResAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ComResAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ComResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.ComResAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to PrResAmmColumn.
        ''' </summary>
        Public Property PrResAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.PrResAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.PrResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.PrResAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.PrResAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.PrResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.PrResAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to CapResAmmColumn. It is stored as a String, so leading zeros in
        ''' the value are kept as given.
        ''' </summary>
        Public Property CapResAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CapResAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CapResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CapResAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CapResAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CapResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.CapResAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to IndResAmmColumn.
        ''' </summary>
        Public Property IndResAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.IndResAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.IndResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.IndResAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.IndResAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.IndResAmmColumn.ColumnName)
                Me(Me.dtBIL_001.IndResAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to TelefonoAmmColumn.
        ''' </summary>
        Public Property TelefonoAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.TelefonoAmmColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.TelefonoAmmColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to EMailAmmColumn.
        ''' </summary>
        Public Property EMailAmm() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.EMailAmmColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.EMailAmmColumn.ColumnName)
                Me(Me.dtBIL_001.EMailAmmColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.EMailAmmColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.EMailAmmColumn.ColumnName)
                Me(Me.dtBIL_001.EMailAmmColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Start of the group of columns ending in Liq. It mirrors the Amm group field for field,
        ''' but uses bridator own columns.
        ''' </summary>
        Public Property CodFisLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodFisLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodFisLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CodFisLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodFisLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CodFisLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CodFisLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' CodComResLiq and ComResLiq are independent columns, as in the Amm group.
        ''' </summary>
        Public Property CodComResLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodComResLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodComResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CodComResLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodComResLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CodComResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CodComResLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to ComResLiqColumn.
        ''' </summary>
        Public Property ComResLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ComResLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ComResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.ComResLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ComResLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.ComResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.ComResLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to PrResLiqColumn.
        ''' </summary>
        Public Property PrResLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.PrResLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.PrResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.PrResLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.PrResLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.PrResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.PrResLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to CapResLiqColumn, stored as a String.
        ''' </summary>
        Public Property CapResLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CapResLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CapResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CapResLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CapResLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.CapResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.CapResLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to IndResLiqColumn.
        ''' </summary>
        Public Property IndResLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.IndResLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.IndResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.IndResLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.IndResLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.IndResLiqColumn.ColumnName)
                Me(Me.dtBIL_001.IndResLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to TelefonoLiqColumn.
        ''' </summary>
        Public Property TelefonoLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.TelefonoLiqColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.TelefonoLiqColumn.ColumnName)
                Me(Me.dtBIL_001.TelefonoLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to EMailLiqColumn.
        ''' </summary>
        Public Property EMailLiq() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.EMailLiqColumn)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.EMailLiqColumn.ColumnName)
                Me(Me.dtBIL_001.EMailLiqColumn) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.EMailLiqColumn)
                Me.SetField(_val, Value, Me.dtBIL_001.EMailLiqColumn.ColumnName)
                Me(Me.dtBIL_001.EMailLiqColumn) = _val
            End Set
        End Property

        ''' <summary>
        ''' Start of the group of columns ending in ColleLiqui1. Each one maps to bridator own column,
        ''' separate from the Liq group.
        ''' </summary>
        Public Property CodFisColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodFisColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodFisColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CodFisColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodFisColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.CodFisColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CodFisColleLiqui1Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to CodComResColleLiqui1Column.
        ''' </summary>
        Public Property CodComResColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodComResColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodComResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CodComResColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodComResColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.CodComResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CodComResColleLiqui1Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to ComResColleLiqui1Column.
        ''' </summary>
        Public Property ComResColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.ComResColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.ComResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.ComResColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.ComResColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.ComResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.ComResColleLiqui1Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to PrResColleLiqui1Column.
        ''' </summary>
        Public Property PrResColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.PrResColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.PrResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.PrResColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.PrResColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.PrResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.PrResColleLiqui1Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to CapResColleLiqui1Column, stored as a String.
        ''' </summary>
        Public Property CapResColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CapResColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CapResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CapResColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CapResColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.CapResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.CapResColleLiqui1Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to IndResColleLiqui1Column.
        ''' </summary>
        Public Property IndResColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.IndResColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.IndResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.IndResColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.IndResColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.IndResColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.IndResColleLiqui1Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to TelefonoColleLiqui1Column.
        ''' </summary>
        Public Property TelefonoColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.TelefonoColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.TelefonoColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.TelefonoColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.TelefonoColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.TelefonoColleLiqui1Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to EMailColleLiqui1Column.
        ''' </summary>
        Public Property EMailColleLiqui1() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.EMailColleLiqui1Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.EMailColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.EMailColleLiqui1Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.EMailColleLiqui1Column)
                Me.SetField(_val, Value, Me.dtBIL_001.EMailColleLiqui1Column.ColumnName)
                Me(Me.dtBIL_001.EMailColleLiqui1Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' Start of the group of columns ending in ColleLiqui2. Writing here never touches the
        ''' matching ColleLiqui1 column.
        ''' </summary>
        Public Property CodFisColleLiqui2() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodFisColleLiqui2Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodFisColleLiqui2Column.ColumnName)
                Me(Me.dtBIL_001.CodFisColleLiqui2Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodFisColleLiqui2Column)
                Me.SetField(_val, Value, Me.dtBIL_001.CodFisColleLiqui2Column.ColumnName)
                Me(Me.dtBIL_001.CodFisColleLiqui2Column) = _val
            End Set
        End Property

        ''' <summary>
        ''' Same pattern, applied to CodComResColleLiqui2Column.
        ''' </summary>
        Public Property CodComResColleLiqui2() As String
            Get
                Dim _val As Object = Me(Me.dtBIL_001.CodComResColleLiqui2Column)
                Dim _retVal As String = Me.GetFieldString(_val, Me.dtBIL_001.CodComResColleLiqui2Column.ColumnName)
                Me(Me.dtBIL_001.CodComResColleLiqui2Column) = _val
                Return _retVal
            End Get
            Set(ByVal Value As String)
                Dim _val As Object = Me(Me.dtBIL_001.CodComResColleLiqui2Column)
                Me.SetField(_val, Value, Me.dtBIL_001.CodComResColleLiqui2Column.ColumnName)
                Me(Me.dtBIL_001.CodComResColleLiqui2Column) = _val
            End Set
        End Property

    End Class

End Class
