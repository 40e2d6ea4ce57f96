Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Every property of this row uses the same pattern: read the cell, pass it through a
        ''' helper, then write it back. A change to the pattern has to be made in all of them, or
        ''' the columns will stop behaving alike.
        ''' </summary>
        Public Property RelaCollWGenCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.RelaCollWGenConColumn
                ' This is the raw cell value, and it may be DBNull. The helper below, not this
                ' accessor, decides what string an empty cell yields.
                Dim v As Object = Me(c)
                Dim str As String
                ' v is handed to the helper before it is written back. Whatever the helper leaves
                ' in v is what the cell holds once the getter returns.
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.RelaCollWGenConColumn.ColumnName)
                ' Reading the property assigns the cell again. An assignment through the DataRow
                ' indexer raises the table's ColumnChanging and ColumnChanged events even when the
                ' value is unchanged, so handlers see a change on every read. A read-only column
                ' also makes this getter throw, not just the setter.
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.RelaCollWGenConColumn
                Dim v As Object = Me(c)
                ' The current cell value goes to SetField along with the new value, so SetField
                ' sees both the old and the new content.
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.RelaCollWGenConColumn.ColumnName)
                ' The cell receives v as SetField left it, not value directly. Any conversion or
                ' validation of the new value happens in SetField. If SetField leaves v untouched,
                ' the old value is stored again.
                Me(c) = v
            End Set
        End Property

        Public Property RelaReviWGenCon() As String
            Get
                Dim c As DataColumn = _
                     Me.dtBIL_088.RelaReviWGenConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                     Me.dtBIL_088.RelaReviWGenConColumn.ColumnName)
                ' Same write-back on read as in the other getters: the read raises the
                ' column-change events.
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.RelaReviWGenConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.RelaReviWGenConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property VerbApprWGenCon() As String
            Get
                Dim c As DataColumn = _
                     Me.dtBIL_088.VerbApprWGenConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                     Me.dtBIL_088.VerbApprWGenConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.VerbApprWGenConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.VerbApprWGenConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property CreazioneNotaAlCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.CreazioneNotaAlConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.CreazioneNotaAlConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.CreazioneNotaAlConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.CreazioneNotaAlConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property CreazioneRelaGeCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.CreazioneRelaGeConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.CreazioneRelaGeConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.CreazioneRelaGeConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.CreazioneRelaGeConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property CreazioneRelaCoCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.CreazioneRelaCoConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.CreazioneRelaCoConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.CreazioneRelaCoConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.CreazioneRelaCoConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property CreazioneRelaReCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.CreazioneRelaReConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.CreazioneRelaReConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.CreazioneRelaReConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.CreazioneRelaReConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property CreazioneVerbalCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.CreazioneVerbalConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.CreazioneVerbalConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.CreazioneVerbalConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.CreazioneVerbalConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property CreazioneXbrlCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.CreazioneXbrlConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.CreazioneXbrlConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.CreazioneXbrlConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.CreazioneXbrlConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property MailBilancioCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.MailBilancioConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.MailBilancioConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.MailBilancioConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.MailBilancioConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property MailNotaInteCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.MailNotaInteConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.MailNotaInteConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.MailNotaInteConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.MailNotaInteConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property MailRelaGestCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.MailRelaGestConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.MailRelaGestConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.MailRelaGestConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.MailRelaGestConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property MailRelaCollCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.MailRelaCollConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.MailRelaCollConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.MailRelaCollConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.MailRelaCollConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property MailRevisoreCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.MailRevisoreConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.MailRevisoreConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.MailRevisoreConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.MailRevisoreConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property MailVerbaleCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.MailVerbaleConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.MailVerbaleConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.MailVerbaleConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.MailVerbaleConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property MailIstanzaXBRLCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.MailIstanzaXBRLConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.MailIstanzaXBRLConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.MailIstanzaXBRLConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.MailIstanzaXBRLConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' CodicePratica and CodicePraticaCon are separate columns. Setting one never updates the
        ''' other, so callers that need both to agree must set both.
        ''' </summary>
        Public Property CodicePratica() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.CodicePraticaColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.CodicePraticaColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.CodicePraticaColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.CodicePraticaColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property CodicePraticaCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.CodicePraticaConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.CodicePraticaConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.CodicePraticaConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.CodicePraticaConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' This property reads through GetFieldShort and writes with SetField(Of Short), unlike the
        ''' string properties. A Short holds only -32768 to 32767, so a wider number must be
        ''' narrowed by the caller before it is assigned, or the conversion at the call site
        ''' overflows.
        ''' </summary>
        Public Property TipoNota_Cons() As Short
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.TipoNota_ConsColumn
                Dim v As Object = Me(c)
                Dim i As Short
                ' What an empty cell turns into is decided by GetFieldShort, not here. The getter
                ' still writes v back afterwards, so the stored cell reflects whatever that helper
                ' left in v.
                i = Me.GetFieldShort(v, _
                   Me.dtBIL_088.TipoNota_ConsColumn.ColumnName)
                Me(c) = v
                Return i
            End Get
            Set(ByVal value As Short)
                Dim c As DataColumn = _
                     Me.dtBIL_088.TipoNota_ConsColumn
                Dim v As Object = Me(c)
                ' As with the string setters, the cell ends up holding v after SetField, not value
                ' itself.
                Me.SetField(Of Short)(v, value, _
                  Me.dtBIL_088.TipoNota_ConsColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' This column is a string, although bridator neighbours with the _Cons suffix are Short. Code
        ''' that copies values between these columns must convert explicitly.
        ''' </summary>
        Public Property CoopMutuaPrev_Cons() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.CoopMutuaPrev_ConsColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.CoopMutuaPrev_ConsColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.CoopMutuaPrev_ConsColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.CoopMutuaPrev_ConsColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' Filler05 and Filler06 are read and written like any other Short column. These accessors
        ''' give them no special handling.
        ''' </summary>
        Public Property Filler05() As Short
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.Filler05Column
                Dim v As Object = Me(c)
                Dim i As Short
                i = Me.GetFieldShort(v, _
                   Me.dtBIL_088.Filler05Column.ColumnName)
                Me(c) = v
                Return i
            End Get
            Set(ByVal value As Short)
                Dim c As DataColumn = _
                     Me.dtBIL_088.Filler05Column
                Dim v As Object = Me(c)
                Me.SetField(Of Short)(v, value, _
                  Me.dtBIL_088.Filler05Column.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property Filler06() As Short
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.Filler06Column
                Dim v As Object = Me(c)
                Dim i As Short
                i = Me.GetFieldShort(v, _
                   Me.dtBIL_088.Filler06Column.ColumnName)
                Me(c) = v
                Return i
            End Get
            Set(ByVal value As Short)
                Dim c As DataColumn = _
                     Me.dtBIL_088.Filler06Column
                Dim v As Object = Me(c)
                Me.SetField(Of Short)(v, value, _
                  Me.dtBIL_088.Filler06Column.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' InseRendiFin_Cons and InseAnaReddi_Cons are independent Short columns. Neither setter
        ''' touches the other.
        ''' </summary>
        Public Property InseRendiFin_Cons() As Short
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.InseRendiFin_ConsColumn
                Dim v As Object = Me(c)
                Dim i As Short
                i = Me.GetFieldShort(v, _
                   Me.dtBIL_088.InseRendiFin_ConsColumn.ColumnName)
                Me(c) = v
                Return i
            End Get
            Set(ByVal value As Short)
                Dim c As DataColumn = _
                     Me.dtBIL_088.InseRendiFin_ConsColumn
                Dim v As Object = Me(c)
                Me.SetField(Of Short)(v, value, _
                  Me.dtBIL_088.InseRendiFin_ConsColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property InseAnaReddi_Cons() As Short
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.InseAnaReddi_ConsColumn
                Dim v As Object = Me(c)
                Dim i As Short
                i = Me.GetFieldShort(v, _
                   Me.dtBIL_088.InseAnaReddi_ConsColumn.ColumnName)
                Me(c) = v
                Return i
            End Get
            Set(ByVal value As Short)
                Dim c As DataColumn = _
                     Me.dtBIL_088.InseAnaReddi_ConsColumn
                Dim v As Object = Me(c)
                Me.SetField(Of Short)(v, value, _
                  Me.dtBIL_088.InseAnaReddi_ConsColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' AggNotaIntCons ends in Cons without the underscore used by TipoNota_Cons and the other
        ''' _Cons columns. The property and column names must be used exactly as written.
        ''' </summary>
        Public Property AggNotaIntCons() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.AggNotaIntConsColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.AggNotaIntConsColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.AggNotaIntConsColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.AggNotaIntConsColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' The attachment columns are stored one per column: AllegatiWGenCon here,
        ''' CreazioneAllegaCon and MailAllegatiCon below. Setting one does not change the others, so
        ''' a row can show an attachment mailed without one generated.
        ''' </summary>
        Public Property AllegatiWGenCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.AllegatiWGenConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.AllegatiWGenConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.AllegatiWGenConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.AllegatiWGenConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property CreazioneAllegaCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.CreazioneAllegaConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.CreazioneAllegaConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.CreazioneAllegaConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.CreazioneAllegaConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property MailAllegatiCon() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.MailAllegatiConColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.MailAllegatiConColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.MailAllegatiConColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.MailAllegatiConColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' NewPerImpoXBRL and NewPerImpoXBRL_Cons are separate columns with no link in these
        ''' accessors. Writing one leaves the other as it was.
        ''' </summary>
        Public Property NewPerImpoXBRL() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.NewPerImpoXBRLColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.NewPerImpoXBRLColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.NewPerImpoXBRLColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.NewPerImpoXBRLColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        Public Property NewPerImpoXBRL_Cons() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.NewPerImpoXBRL_ConsColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.NewPerImpoXBRL_ConsColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.NewPerImpoXBRL_ConsColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.NewPerImpoXBRL_ConsColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' The import date is held as a string. These accessors neither parse nor validate it, so
        ''' bridator format is whatever the caller stores, and comparisons on it are string comparisons.
        ''' </summary>
        Public Property Var_DataImp() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.Var_DataImpColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.Var_DataImpColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.Var_DataImpColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.Var_DataImpColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' The import time is likewise a string and is set apart from Var_DataImp. Updating only
        ''' one of the two leaves the pair describing different moments.
        ''' </summary>
        Public Property Var_OraImp() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.Var_OraImpColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.Var_OraImpColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.Var_OraImpColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.Var_OraImpColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' TraCont is stored on bridator own. Bridator setter does not update the two checklist columns that
        ''' follow.
        ''' </summary>
        Public Property TraCont() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.TraContColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.TraContColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.TraContColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.TraContColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' ChkLst_TraContYes and ChkLst_TraContNo are stored independently. Neither setter clears
        ''' the other, so a row can hold values in both, and readers must decide which one wins.
        ''' </summary>
        Public Property ChkLst_TraContYes() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.ChkLst_TraContYesColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.ChkLst_TraContYesColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.ChkLst_TraContYesColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.ChkLst_TraContYesColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

        ''' <summary>
        ''' Same read-back pattern as ChkLst_TraContYes. Reading this property also writes the cell
        ''' and raises the column-change events.
        ''' </summary>
        Public Property ChkLst_TraContNo() As String
            Get
                Dim c As DataColumn = _
                    Me.dtBIL_088.ChkLst_TraContNoColumn
                Dim v As Object = Me(c)
                Dim str As String
                str = Me.GetFieldString(v, _
                   Me.dtBIL_088.ChkLst_TraContNoColumn.ColumnName)
                Me(c) = v
                Return str
            End Get
            Set(ByVal value As String)
                Dim c As DataColumn = _
                     Me.dtBIL_088.ChkLst_TraContNoColumn
                Dim v As Object = Me(c)
                Me.SetField(Of String)(v, value, _
                  Me.dtBIL_088.ChkLst_TraContNoColumn.ColumnName)
                Me(c) = v
            End Set
        End Property

    End Class

End Class
