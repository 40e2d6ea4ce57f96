Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_301Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region " Filed Properties "

        ''' <summary>
        ''' Each accessor names the same column three times: the cell index, and the name passed
        ''' to the base helper in both getter and setter. When adding or copying a property, all
        ''' three must point at one column, or the helper gets a name that does not match the
        ''' cell it works on.
        ''' </summary>
        Public Property CodiceAtti As String
            Get
                ' The cell is looked up by the DataColumn object, not by a name string.
                ' Renaming the column's ColumnName therefore does not break the lookup here,
                ' though it changes the name handed to the helper.
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodiceAttiColumn), dtBIL_301.CodiceAttiColumn.ColumnName)
            End Get
            Set(value As String)
                ' Writes go through the base SetField rather than straight into the cell, so
                ' any handling the base class applies on write is kept. Assigning MyBase.Item
                ' directly would skip it.
                MyBase.SetField(MyBase.Item(dtBIL_301.CodiceAttiColumn), value, dtBIL_301.CodiceAttiColumn.ColumnName)
            End Set
        End Property

        Public Property DescrAtt As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.DescrAttColumn), dtBIL_301.DescrAttColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.DescrAttColumn), value, dtBIL_301.DescrAttColumn.ColumnName)
            End Set
        End Property

        Public Property DenomCapo As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.DenomCapoColumn), dtBIL_301.DenomCapoColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.DenomCapoColumn), value, dtBIL_301.DenomCapoColumn.ColumnName)
            End Set
        End Property

        Public Property CodEst As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodEstColumn), dtBIL_301.CodEstColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodEstColumn), value, dtBIL_301.CodEstColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This flag and the other markers below (SocLiquida, SocUnico, NonInviareMail) are
        ''' typed as String, not Boolean. No conversion happens in this row, so callers compare
        ''' and store the raw text values.
        ''' </summary>
        Public Property Estero As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.EsteroColumn), dtBIL_301.EsteroColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.EsteroColumn), value, dtBIL_301.EsteroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Typed as Short, so this setter cannot take a value outside -32768 to 32767. A wider
        ''' value must be narrowed by the caller before assignment.
        ''' </summary>
        Public Property IndicazioneXBRL As Short
            Get
                ' Short fields read through GetFieldShort while text fields use
                ' GetFieldString. Changing a property's type means switching both the helper
                ' and the setter argument together.
                Return MyBase.GetFieldShort(MyBase.Item(dtBIL_301.IndicazioneXBRLColumn), dtBIL_301.IndicazioneXBRLColumn.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(MyBase.Item(dtBIL_301.IndicazioneXBRLColumn), value, dtBIL_301.IndicazioneXBRLColumn.ColumnName)
            End Set
        End Property

        Public Property SocLiquida As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.SocLiquidaColumn), dtBIL_301.SocLiquidaColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.SocLiquidaColumn), value, dtBIL_301.SocLiquidaColumn.ColumnName)
            End Set
        End Property

        Public Property SocUnico As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.SocUnicoColumn), dtBIL_301.SocUnicoColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.SocUnicoColumn), value, dtBIL_301.SocUnicoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The filler columns get no logic of their own in this row. They are read and written
        ''' exactly like the named fields.
        ''' </summary>
        Public Property Filler02 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.Filler02Column), dtBIL_301.Filler02Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler02Column), value, dtBIL_301.Filler02Column.ColumnName)
            End Set
        End Property

        Public Property Filler03 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.Filler03Column), dtBIL_301.Filler03Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler03Column), value, dtBIL_301.Filler03Column.ColumnName)
            End Set
        End Property

        Public Property Filler04 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.Filler04Column), dtBIL_301.Filler04Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler04Column), value, dtBIL_301.Filler04Column.ColumnName)
            End Set
        End Property

        Public Property Filler05 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.Filler05Column), dtBIL_301.Filler05Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler05Column), value, dtBIL_301.Filler05Column.ColumnName)
            End Set
        End Property

        Public Property Filler06 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.Filler06Column), dtBIL_301.Filler06Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler06Column), value, dtBIL_301.Filler06Column.ColumnName)
            End Set
        End Property

        Public Property Filler07 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.Filler07Column), dtBIL_301.Filler07Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler07Column), value, dtBIL_301.Filler07Column.ColumnName)
            End Set
        End Property

        Public Property Filler08 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.Filler08Column), dtBIL_301.Filler08Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler08Column), value, dtBIL_301.Filler08Column.ColumnName)
            End Set
        End Property

        Public Property Filler09 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.Filler09Column), dtBIL_301.Filler09Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler09Column), value, dtBIL_301.Filler09Column.ColumnName)
            End Set
        End Property

        Public Property Filler10 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.Filler10Column), dtBIL_301.Filler10Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler10Column), value, dtBIL_301.Filler10Column.ColumnName)
            End Set
        End Property

        Public Property Filler11 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.Filler11Column), dtBIL_301.Filler11Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler11Column), value, dtBIL_301.Filler11Column.ColumnName)
            End Set
        End Property

        Public Property Filler12 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.Filler12Column), dtBIL_301.Filler12Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler12Column), value, dtBIL_301.Filler12Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Unlike the earlier fillers, Filler13 and Filler14 are Short. Copying a String filler
        ''' accessor here would need the helper and type changed to match.
        ''' </summary>
        Public Property Filler13 As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dtBIL_301.Filler13Column), dtBIL_301.Filler13Column.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler13Column), value, dtBIL_301.Filler13Column.ColumnName)
            End Set
        End Property

        Public Property Filler14 As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dtBIL_301.Filler14Column), dtBIL_301.Filler14Column.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(MyBase.Item(dtBIL_301.Filler14Column), value, dtBIL_301.Filler14Column.ColumnName)
            End Set
        End Property

        Public Property EMail As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.EMailColumn), dtBIL_301.EMailColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.EMailColumn), value, dtBIL_301.EMailColumn.ColumnName)
            End Set
        End Property

        Public Property NonInviareMail As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.NonInviareMailColumn), dtBIL_301.NonInviareMailColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.NonInviareMailColumn), value, dtBIL_301.NonInviareMailColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Short like IndicazioneXBRL, with the same -32768 to 32767 range on assignment.
        ''' </summary>
        Public Property TipoAmm As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dtBIL_301.TipoAmmColumn), dtBIL_301.TipoAmmColumn.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(MyBase.Item(dtBIL_301.TipoAmmColumn), value, dtBIL_301.TipoAmmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The date is held as a String and not parsed here, so bridator format is whatever the
        ''' caller stores. Comparing two values sorts them as text, not as dates.
        ''' </summary>
        Public Property DatVarAmm As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.DatVarAmmColumn), dtBIL_301.DatVarAmmColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.DatVarAmmColumn), value, dtBIL_301.DatVarAmmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same as DatVarAmm: a time kept as text with no validation in this row.
        ''' </summary>
        Public Property OraVarAmm As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.OraVarAmmColumn), dtBIL_301.OraVarAmmColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.OraVarAmmColumn), value, dtBIL_301.OraVarAmmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CognAmm, NomeAmm and CodAnaAmm are independent columns. Setting one does not clear
        ''' or update the others, so callers keep them consistent.
        ''' </summary>
        Public Property CognAmm As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CognAmmColumn), dtBIL_301.CognAmmColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CognAmmColumn), value, dtBIL_301.CognAmmColumn.ColumnName)
            End Set
        End Property

        Public Property NomeAmm As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.NomeAmmColumn), dtBIL_301.NomeAmmColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.NomeAmmColumn), value, dtBIL_301.NomeAmmColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaAmm As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodAnaAmmColumn), dtBIL_301.CodAnaAmmColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodAnaAmmColumn), value, dtBIL_301.CodAnaAmmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Liq group follows the same pattern as the Amm group, with no link between the
        ''' two groups enforced here.
        ''' </summary>
        Public Property CognLiq As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CognLiqColumn), dtBIL_301.CognLiqColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CognLiqColumn), value, dtBIL_301.CognLiqColumn.ColumnName)
            End Set
        End Property

        Public Property NomeLiq As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.NomeLiqColumn), dtBIL_301.NomeLiqColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.NomeLiqColumn), value, dtBIL_301.NomeLiqColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaLiq As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodAnaLiqColumn), dtBIL_301.CodAnaLiqColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodAnaLiqColumn), value, dtBIL_301.CodAnaLiqColumn.ColumnName)
            End Set
        End Property

        Public Property CognPres As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CognPresColumn), dtBIL_301.CognPresColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CognPresColumn), value, dtBIL_301.CognPresColumn.ColumnName)
            End Set
        End Property

        Public Property NomePres As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.NomePresColumn), dtBIL_301.NomePresColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.NomePresColumn), value, dtBIL_301.NomePresColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Stored as String like the name fields beside it. The row does not interpret bridator
        ''' content.
        ''' </summary>
        Public Property FirmaDocPDFPres As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.FirmaDocPDFPresColumn), dtBIL_301.FirmaDocPDFPresColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.FirmaDocPDFPresColumn), value, dtBIL_301.FirmaDocPDFPresColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaPres As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodAnaPresColumn), dtBIL_301.CodAnaPresColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodAnaPresColumn), value, dtBIL_301.CodAnaPresColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Last mapped field; any new column for this table needs bridator own accessor added in the
        ''' same form.
        ''' </summary>
        Public Property CognAmmiDel As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CognAmmiDelColumn), dtBIL_301.CognAmmiDelColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CognAmmiDelColumn), value, dtBIL_301.CognAmmiDelColumn.ColumnName)
            End Set
        End Property

#End Region


    End Class

End Class
