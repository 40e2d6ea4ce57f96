Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_034
    Inherits DataSetBase
    Partial Public Class _750_034Row
        Inherits DataRowBase
        '--- Dich. Colonna: Ente locale
        Public Property CodEnteLoc() As String
            Get
                ' Each getter reads the cell, lets the typed helper produce the String, then
                ' assigns obj back to the same cell. Because of that write-back, a plain read
                ' goes through the row indexer as a write, so the table's ColumnChanging and
                ' ColumnChanged events fire on reads too.
                Dim obj As Object = Me(Me.dt750_034.CodEnteLocColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.CodEnteLocColumn.ColumnName)
                ' Whatever GetFieldString leaves in obj is what the cell holds after this
                ' line, so the helper can change the stored value during a read.
                Me(Me.dt750_034.CodEnteLocColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                ' Setters follow the same read, convert, write-back order. SetField receives
                ' the current cell value in obj together with the new value, and only what is
                ' left in obj after the call reaches the row. Assigning value straight to the
                ' column would skip that helper.
                Dim obj As Object = Me(Me.dt750_034.CodEnteLocColumn)
                Me.SetField(obj, value, Me.dt750_034.CodEnteLocColumn.ColumnName)
                Me(Me.dt750_034.CodEnteLocColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: % Maggiorazione
        Public Property PercMagg() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.PercMaggColumn)
                ' The parameterless getter always passes False for the negative flag, so it
                ' returns the same as PercMagg(False).
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.PercMaggColumn.ColumnName, False)
                Me(Me.dt750_034.PercMaggColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.PercMaggColumn)
                Me.SetField(obj, value, Me.dt750_034.PercMaggColumn.ColumnName)
                Me(Me.dt750_034.PercMaggColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' This is a read-only overload that forwards bolNegative to GetFieldDec. VB picks
        ''' between the two PercMagg properties by argument count: PercMagg reaches the one
        ''' above, and PercMagg(True) reaches this one. What the flag changes is decided inside
        ''' GetFieldDec. It has no setter, so writes always go through the parameterless
        ''' property.
        ''' </summary>
        Public ReadOnly Property PercMagg(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.PercMaggColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.PercMaggColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.PercMaggColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Importo Maggiorazione
        Public Property ImpMagg() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.ImpMaggColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.ImpMaggColumn.ColumnName, False)
                Me(Me.dt750_034.ImpMaggColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.ImpMaggColumn)
                Me.SetField(obj, value, Me.dt750_034.ImpMaggColumn.ColumnName)
                Me(Me.dt750_034.ImpMaggColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' This is the same overload pair as PercMagg: bolNegative goes to GetFieldDec, and the
        ''' parameterless ImpMagg is this with False.
        ''' </summary>
        Public ReadOnly Property ImpMagg(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.ImpMaggColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.ImpMaggColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.ImpMaggColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Tipo Soggetto
        Public Property TipoSogg() As Short
            Get
                Dim obj As Object = Me(Me.dt750_034.TipoSoggColumn)
                Dim intValue As Short = Me.GetFieldShort(obj, Me.dt750_034.TipoSoggColumn.ColumnName)
                Me(Me.dt750_034.TipoSoggColumn) = obj
                Return intValue
            End Get
            Set(value As Short)
                ' Contains is a substring test on the pipe-separated list. A Short's ToString
                ' never holds a pipe, and the list has single digits between pipes, so exactly
                ' 0 to 4 pass. For example, 3 gives "3" and is accepted, 12 gives "12" and is
                ' refused, and -1 gives "-1" and is refused. A multi-digit entry added later
                ' would also admit bridator parts: adding "15" would let 5 through as a substring.
                If Not "0|1|2|3|4".Contains(value.ToString()) Then
                    ' On a refused code the user sees a message box and the setter returns
                    ' normally. The column keeps bridator previous value, and the caller gets no
                    ' exception or flag telling it the assignment did not happen.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSogg della tabella 750_034", value.ToString()))
                Else
                    ' This branch is reached only for 0 to 4, so those are the only codes this
                    ' setter ever writes.
                    Dim obj As Object = Me(Me.dt750_034.TipoSoggColumn)
                    Me.SetField(obj, value, Me.dt750_034.TipoSoggColumn.ColumnName)
                    Me(Me.dt750_034.TipoSoggColumn) = obj
                End If
            End Set
        End Property

        '--- Dich. Colonna: Tipo Categoria
        Public Property TipoCateg() As Short
            Get
                Dim obj As Object = Me(Me.dt750_034.TipoCategColumn)
                Dim intValue As Short = Me.GetFieldShort(obj, Me.dt750_034.TipoCategColumn.ColumnName)
                Me(Me.dt750_034.TipoCategColumn) = obj
                Return intValue
            End Get
            Set(value As Short)
                ' This is the same substring test as TipoSogg, with 0 to 5 accepted. 6, 10 and
                ' any negative code are refused with the message below, and the column is left
                ' as it was.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoCateg della tabella 750_034", value.ToString()))
                Else
                    Dim obj As Object = Me(Me.dt750_034.TipoCategColumn)
                    Me.SetField(obj, value, Me.dt750_034.TipoCategColumn.ColumnName)
                    Me(Me.dt750_034.TipoCategColumn) = obj
                End If
            End Set
        End Property

        '--- Dich. Colonna: Conf. Fatt.
        Public Property ConfFatt() As String
            Get
                Dim obj As Object = Me(Me.dt750_034.ConfFattColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.ConfFattColumn.ColumnName)
                Me(Me.dt750_034.ConfFattColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                Dim obj As Object = Me(Me.dt750_034.ConfFattColumn)
                Me.SetField(obj, value, Me.dt750_034.ConfFattColumn.ColumnName)
                Me(Me.dt750_034.ConfFattColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Calc. Fatt.
        Public Property Calc_Fatt() As Short
            Get
                Dim obj As Object = Me(Me.dt750_034.Calc_FattColumn)
                Dim intValue As Short = Me.GetFieldShort(obj, Me.dt750_034.Calc_FattColumn.ColumnName)
                Me(Me.dt750_034.Calc_FattColumn) = obj
                Return intValue
            End Get
            Set(value As Short)
                ' This setter checks no list of codes, unlike TipoSogg and TipoCateg. Any
                ' Short reaches SetField.
                Dim obj As Object = Me(Me.dt750_034.Calc_FattColumn)
                Me.SetField(obj, value, Me.dt750_034.Calc_FattColumn.ColumnName)
                Me(Me.dt750_034.Calc_FattColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: % su Edilizio Fatturato
        Public Property E_Fatturato() As Long
            Get
                Dim obj As Object = Me(Me.dt750_034.E_FatturatoColumn)
                ' This column goes through GetFieldLong and is typed Long, unlike the Decimal
                ' amounts in this row. Values read or written through this property are whole
                ' numbers.
                Dim lngValue As Long = Me.GetFieldLong(obj, Me.dt750_034.E_FatturatoColumn.ColumnName, False)
                Me(Me.dt750_034.E_FatturatoColumn) = obj
                Return lngValue
            End Get
            Set(value As Long)
                Dim obj As Object = Me(Me.dt750_034.E_FatturatoColumn)
                Me.SetField(obj, value, Me.dt750_034.E_FatturatoColumn.ColumnName)
                Me(Me.dt750_034.E_FatturatoColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' This is the overload that forwards bolNegative to GetFieldLong. The parameterless
        ''' E_Fatturato passes False.
        ''' </summary>
        Public ReadOnly Property E_Fatturato(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_034.E_FatturatoColumn)
                Dim lngValue As Long = Me.GetFieldLong(obj, Me.dt750_034.E_FatturatoColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.E_FatturatoColumn) = obj
                Return lngValue
            End Get
        End Property

        '--- Dich. Colonna: Iscritto in
        Public Property Iscritto() As String
            Get
                Dim obj As Object = Me(Me.dt750_034.IscrittoColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.IscrittoColumn.ColumnName)
                Me(Me.dt750_034.IscrittoColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                Dim obj As Object = Me(Me.dt750_034.IscrittoColumn)
                Me.SetField(obj, value, Me.dt750_034.IscrittoColumn.ColumnName)
                Me(Me.dt750_034.IscrittoColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Iscritto nel REA
        Public Property IscrittoREA() As String
            Get
                Dim obj As Object = Me(Me.dt750_034.IscrittoREAColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.IscrittoREAColumn.ColumnName)
                Me(Me.dt750_034.IscrittoREAColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                Dim obj As Object = Me(Me.dt750_034.IscrittoREAColumn)
                Me.SetField(obj, value, Me.dt750_034.IscrittoREAColumn.ColumnName)
                Me(Me.dt750_034.IscrittoREAColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Imposta Dovuta
        Public Property DirCamDovuto() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamDovutoColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamDovutoColumn.ColumnName, False)
                Me(Me.dt750_034.DirCamDovutoColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirCamDovutoColumn)
                Me.SetField(obj, value, Me.dt750_034.DirCamDovutoColumn.ColumnName)
                Me(Me.dt750_034.DirCamDovutoColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless DirCamDovuto
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property DirCamDovuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamDovutoColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamDovutoColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirCamDovutoColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: da Versare
        Public Property DirCamVers() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamVersColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamVersColumn.ColumnName, False)
                Me(Me.dt750_034.DirCamVersColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirCamVersColumn)
                Me.SetField(obj, value, Me.dt750_034.DirCamVersColumn.ColumnName)
                Me(Me.dt750_034.DirCamVersColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless DirCamVers
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property DirCamVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamVersColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamVersColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirCamVersColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Num. Unita Loc.
        Public Property NumUniLoc() As Short
            Get
                ' The count is held as a Short, so values above 32767 cannot be passed to this
                ' setter.
                Dim obj As Object = Me(Me.dt750_034.NumUniLocColumn)
                Dim intValue As Short = Me.GetFieldShort(obj, Me.dt750_034.NumUniLocColumn.ColumnName)
                Me(Me.dt750_034.NumUniLocColumn) = obj
                Return intValue
            End Get
            Set(value As Short)
                Dim obj As Object = Me(Me.dt750_034.NumUniLocColumn)
                Me.SetField(obj, value, Me.dt750_034.NumUniLocColumn.ColumnName)
                Me(Me.dt750_034.NumUniLocColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Imposta Dovuta
        Public Property DirCamDovLoc() As Decimal
            Get
                ' This is a separate column from DirCamDovuto, though both carry the label
                ' Imposta Dovuta. Pick by property name, not by label, when reading or writing
                ' the due amount.
                Dim obj As Object = Me(Me.dt750_034.DirCamDovLocColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamDovLocColumn.ColumnName, False)
                Me(Me.dt750_034.DirCamDovLocColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirCamDovLocColumn)
                Me.SetField(obj, value, Me.dt750_034.DirCamDovLocColumn.ColumnName)
                Me(Me.dt750_034.DirCamDovLocColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless DirCamDovLoc
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property DirCamDovLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamDovLocColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamDovLocColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirCamDovLocColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Da Versare
        Public Property DirCamVersSede() As Decimal
            Get
                ' This is a separate column from DirCamVers, though both are labeled as the
                ' amount to pay.
                Dim obj As Object = Me(Me.dt750_034.DirCamVersSedeColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamVersSedeColumn.ColumnName, False)
                Me(Me.dt750_034.DirCamVersSedeColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirCamVersSedeColumn)
                Me.SetField(obj, value, Me.dt750_034.DirCamVersSedeColumn.ColumnName)
                Me(Me.dt750_034.DirCamVersSedeColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless DirCamVersSede
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property DirCamVersSede(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamVersSedeColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamVersSedeColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirCamVersSedeColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Anno Rif.
        Public Property DirCamAnnoRif() As String
            Get
                ' The reference year is kept as a String. This property does no numeric
                ' parsing or range check on it.
                Dim obj As Object = Me(Me.dt750_034.DirCamAnnoRifColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.DirCamAnnoRifColumn.ColumnName)
                Me(Me.dt750_034.DirCamAnnoRifColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                Dim obj As Object = Me(Me.dt750_034.DirCamAnnoRifColumn)
                Me.SetField(obj, value, Me.dt750_034.DirCamAnnoRifColumn.ColumnName)
                Me(Me.dt750_034.DirCamAnnoRifColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Diritto Annuo
        Public Property DirAnnuo() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirAnnuoColumn.ColumnName, False)
                Me(Me.dt750_034.DirAnnuoColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoColumn)
                Me.SetField(obj, value, Me.dt750_034.DirAnnuoColumn.ColumnName)
                Me(Me.dt750_034.DirAnnuoColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless DirAnnuo passes
        ''' False.
        ''' </summary>
        Public ReadOnly Property DirAnnuo(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirAnnuoColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirAnnuoColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Dir. Ann tot sede + UL
        Public Property DirAnnuoTot() As Decimal
            Get
                ' The total is a stored column. This row does not compute it from DirAnnuo and
                ' the per-branch amounts, so changing those leaves this value as it was until
                ' it is set as well.
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoTotColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirAnnuoTotColumn.ColumnName, False)
                Me(Me.dt750_034.DirAnnuoTotColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoTotColumn)
                Me.SetField(obj, value, Me.dt750_034.DirAnnuoTotColumn.ColumnName)
                Me(Me.dt750_034.DirAnnuoTotColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless DirAnnuoTot
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property DirAnnuoTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoTotColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirAnnuoTotColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirAnnuoTotColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Pagato
        Public Property Pagato() As String
            Get
                ' The paid marker is a String, not a Boolean, and the setter passes any text
                ' to SetField without checking it against a list.
                Dim obj As Object = Me(Me.dt750_034.PagatoColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.PagatoColumn.ColumnName)
                Me(Me.dt750_034.PagatoColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                Dim obj As Object = Me(Me.dt750_034.PagatoColumn)
                Me.SetField(obj, value, Me.dt750_034.PagatoColumn.ColumnName)
                Me(Me.dt750_034.PagatoColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Salari Impiegati e Prov. da lav.
        Public Property SalIrapP() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.SalIrapPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.SalIrapPColumn.ColumnName, False)
                Me(Me.dt750_034.SalIrapPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.SalIrapPColumn)
                Me.SetField(obj, value, Me.dt750_034.SalIrapPColumn.ColumnName)
                Me(Me.dt750_034.SalIrapPColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless SalIrapP passes
        ''' False.
        ''' </summary>
        Public ReadOnly Property SalIrapP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.SalIrapPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.SalIrapPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.SalIrapPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Acc 1/5 x IRAP Pers
        Public Property Acc1IrapP() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.Acc1IrapPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.Acc1IrapPColumn.ColumnName, False)
                Me(Me.dt750_034.Acc1IrapPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.Acc1IrapPColumn)
                Me.SetField(obj, value, Me.dt750_034.Acc1IrapPColumn.ColumnName)
                Me(Me.dt750_034.Acc1IrapPColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless Acc1IrapP passes
        ''' False.
        ''' </summary>
        Public ReadOnly Property Acc1IrapP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.Acc1IrapPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.Acc1IrapPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.Acc1IrapPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Salari collab atipici e altri lav indip.
        Public Property SalAltreImpP() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.SalAltreImpPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.SalAltreImpPColumn.ColumnName, False)
                Me(Me.dt750_034.SalAltreImpPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.SalAltreImpPColumn)
                Me.SetField(obj, value, Me.dt750_034.SalAltreImpPColumn.ColumnName)
                Me(Me.dt750_034.SalAltreImpPColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless SalAltreImpP
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property SalAltreImpP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.SalAltreImpPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.SalAltreImpPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.SalAltreImpPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Totale Salari per acc.
        Public Property TotSalP() As Decimal
            Get
                ' The salary total is stored, not derived here. Setting SalIrapP or
                ' SalAltreImpP does not change it.
                Dim obj As Object = Me(Me.dt750_034.TotSalPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotSalPColumn.ColumnName, False)
                Me(Me.dt750_034.TotSalPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.TotSalPColumn)
                Me.SetField(obj, value, Me.dt750_034.TotSalPColumn.ColumnName)
                Me(Me.dt750_034.TotSalPColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless TotSalP passes
        ''' False.
        ''' </summary>
        Public ReadOnly Property TotSalP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.TotSalPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotSalPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.TotSalPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Tot. Credito da Dim. Cam.
        Public Property TotCreDimIP() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.TotCreDimIPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotCreDimIPColumn.ColumnName, False)
                Me(Me.dt750_034.TotCreDimIPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.TotCreDimIPColumn)
                Me.SetField(obj, value, Me.dt750_034.TotCreDimIPColumn.ColumnName)
                Me(Me.dt750_034.TotCreDimIPColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless TotCreDimIP
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property TotCreDimIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.TotCreDimIPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotCreDimIPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.TotCreDimIPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Tot. Versato
        Public Property TotVersIP() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.TotVersIPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotVersIPColumn.ColumnName, False)
                Me(Me.dt750_034.TotVersIPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.TotVersIPColumn)
                Me.SetField(obj, value, Me.dt750_034.TotVersIPColumn.ColumnName)
                Me(Me.dt750_034.TotVersIPColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The overload forwards bolNegative to GetFieldDec; the parameterless TotVersIP passes
        ''' False.
        ''' </summary>
        Public ReadOnly Property TotVersIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.TotVersIPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotVersIPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.TotVersIPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Acc 2/5 x IRAP
        Public Property Acc2IrapP() As Decimal
            Get
                ' Acc2IrapP has only the parameterless property. Unlike the other amounts
                ' there is no bolNegative overload, so reads here always pass False.
                Dim obj As Object = Me(Me.dt750_034.Acc2IrapPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.Acc2IrapPColumn.ColumnName, False)
                Me(Me.dt750_034.Acc2IrapPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.Acc2IrapPColumn)
                Me.SetField(obj, value, Me.dt750_034.Acc2IrapPColumn.ColumnName)
                Me(Me.dt750_034.Acc2IrapPColumn) = obj
            End Set
        End Property
    End Class

End Class
