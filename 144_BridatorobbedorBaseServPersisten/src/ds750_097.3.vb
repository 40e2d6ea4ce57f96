Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_097
    Inherits DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_097Row
        Inherits DataRowBase

        ''' <summary>
        ''' Read-only overload selected by the flag. Values are written only through the
        ''' parameterless property of the same name.
        ''' </summary>
        Public Overloads ReadOnly Property U17DiCuic8(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic8Column
                ' The indexer reads the current version of the row. On a Deleted row it throws
                ' DeletedRowInaccessibleException before the helper is ever reached.
                Dim obj As Object = Me(col)
                ' The flag goes straight to GetFieldlong. The parameterless getters always
                ' pass False, so this overload is the only way to pass True for this column.
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic8Column.ColumnName, bolNegative)
                ' The getter writes obj back into the row after reading it, so every read is
                ' also a write. The DataRow indexer raises ColumnChanging and ColumnChanged on
                ' this assignment. It can move an Unchanged row to Modified, so the row then
                ' shows up in GetChanges and a data adapter update. It throws
                ' ReadOnlyException if the column is marked read-only. Take this into account
                ' before reading these properties from a column-change handler or from several
                ' threads at once.
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indica il numero di scatti biennali convenzionali maturati ai sensi dell'art. 5 successivo al rinnovo del CCNL 2004-2005 ma anteriori al compimento del 55° anno d'età alla data della cessazione.
        '''
        '''</summary>
        Public Overloads Property U17DiCuic9() As Long
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_097.U17DiCuic9Column
                Dim obj As Object = Me(col)
                ' The row receives only what obj holds once SetField returns. The assignment
                ' on the next line is the real write, and without it the column keeps bridator old
                ' value.
                MyBase.SetField(obj, value, dt750_097.U17DiCuic9Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic9Column
                Dim obj As Object = Me(col)
                ' Passing False returns the value with bridator stored sign. The overload below is
                ' the path that hands the flag through.
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic9Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property U17DiCuic9(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic9Column
                Dim obj As Object = Me(col)
                ' Same flag pass-through as the other read-only overloads, and the getter
                ' write-back applies here too.
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic9Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indica il numero di scatti biennali convenzionali maturati ai sensi dell'art. 5 successivo al rinnovo del CCNL 2004-2005 ma anteriori al compimento del 55° anno d'età alla data della cessazione.
        '''
        '''</summary>
        Public Overloads Property U17DiCuic10() As Long
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_097.U17DiCuic10Column
                Dim obj As Object = Me(col)
                ' The setter reads the old cell into obj first, so SetField sees the previous
                ' content before the new value is written back.
                MyBase.SetField(obj, value, dt750_097.U17DiCuic10Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic10Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic10Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property U17DiCuic10(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic10Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic10Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indica il numero di scatti biennali convenzionali maturati ai sensi dell'art. 5 successivo al rinnovo del CCNL 2004-2005 ma anteriori al compimento del 55° anno d'età alla data della cessazione.
        '''
        '''</summary>
        Public Overloads Property U17DiCuic11() As Long
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_097.U17DiCuic11Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.U17DiCuic11Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic11Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic11Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property U17DiCuic11(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.U17DiCuic11Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.U17DiCuic11Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Tale componente ricomprende le seguenti competenze arretrate, già detassate al 10 % dalla ex Cassa Pensioni, in regime di "scaglioni" di imponibile anziché di aliquote:
        ''' - quanto corrisposto a titolo di straordinario;
        ''' - indennità di lungo viaggio;
        ''' - altre competenze soggette a tassazione separata.
        '''Per tale voce di competenza deve essere evidenziato l'importo determinato applicando la detassazione al 10 % prevista dall'art. 19, comma 16, del CCNL Stampa Quotid., a revisione della previgente disciplina contrattuale.
        '''
        '''</summary>
        Public Overloads Property S10_1_ResF24() As Long
            Set(ByVal value As Long)
                ' The property type is Long, so any fraction is gone before SetField is
                ' called. From code compiled with Option Strict Off, assigning 10.5 here
                ' stores 10, because CLng rounds halves to the even neighbour.
                Dim col As DataColumn = dt750_097.S10_1_ResF24Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.S10_1_ResF24Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.S10_1_ResF24Column
                Dim obj As Object = Me(col)
                ' Amount returned with bridator stored sign. Use the overload below to pass the
                ' flag.
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.S10_1_ResF24Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property S10_1_ResF24(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.S10_1_ResF24Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.S10_1_ResF24Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''E' la detrazione tipica del regime del reddito di lavoro dipendente. Se lo Spettacolo ha spettato i CM Fissi e le relative detrazioni Variabili  devono essere  sommate   nella colonna 17.
        '''Se lo Spettacolo non ha spettato i CM Fissi e le relative detrazioni Variabili devono essere riportati nella col 26 comma 2 del riepilogo settimanale.
        '''
        '''</summary>
        Public Overloads Property S11DiCuiIres() As Long
            Set(ByVal value As Long)
                ' Stored as a whole number. This accessor applies no range or sign check, so a
                ' negative value reaches SetField as given.
                Dim col As DataColumn = dt750_097.S11DiCuiIresColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.S11DiCuiIresColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.S11DiCuiIresColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.S11DiCuiIresColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property S11DiCuiIres(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.S11DiCuiIresColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.S11DiCuiIresColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Each numbered transfer column is independent. Nothing in these accessors sums them
        ''' or keeps them consistent with one another.
        ''' </summary>
        Public Overloads Property TrasfF24_1() As Long
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_097.TrasfF24_1Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.TrasfF24_1Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_1Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_1Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property TrasfF24_1(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_1Column
                Dim obj As Object = Me(col)
                ' Flag pass-through for the first transfer column. Writing still goes through
                ' the parameterless TrasfF24_1.
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_1Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads Property TrasfF24_2() As Long
            Set(ByVal value As Long)
                ' Same write pattern as TrasfF24_1, but on bridator own column. Setting one
                ' transfer column leaves the others untouched.
                Dim col As DataColumn = dt750_097.TrasfF24_2Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.TrasfF24_2Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_2Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_2Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property TrasfF24_2(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_2Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_2Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads Property TrasfF24_3() As Long
            Set(ByVal value As Long)
                ' Third transfer column. It follows the same Long rules, so fractions are lost
                ' on assignment.
                Dim col As DataColumn = dt750_097.TrasfF24_3Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.TrasfF24_3Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_3Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_3Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property TrasfF24_3(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_3Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_3Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Gestione cumuli di annualità pregresse
        '''Indicare in questa colonna il numero di giorni di contribuzione per i quali è dovuta l'aliquota maggiorata ai sensi dell'art.1, commi da 252 a 258 del D.lgs. n.247/2007 alla data di cessazione, anche nel caso in cui i relativi contributi saranno versati dal nuovo datore di lavoro Impresa editrice.
        '''
        '''</summary>
        Public Overloads Property DiCuiRegIst() As Long
            Set(ByVal value As Long)
                ' A count of days held in a Long. This accessor does not check the range, so
                ' zero, negative and very large counts all pass to SetField.
                Dim col As DataColumn = dt750_097.DiCuiRegIstColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.DiCuiRegIstColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.DiCuiRegIstColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCuiRegIstColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property DiCuiRegIst(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.DiCuiRegIstColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCuiRegIstColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare il numero di giorni soggetti all'aliquota maggiorata ex lege   n. 247/2007, comma 252, lettera a) (43 anni di durata del rapporto d'impiego calcolati alla data della cessazione e maturati al  31 dicembre 2007 ai fini del beneficio).
        '''
        '''</summary>
        Public Overloads Property DiCui2007Aut() As Long
            Set(ByVal value As Long)
                ' Separate column from DiCuiRegIst and DiCui2007Ist. Nothing here checks that
                ' the parts add up to any total.
                Dim col As DataColumn = dt750_097.DiCui2007AutColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.DiCui2007AutColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.DiCui2007AutColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCui2007AutColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property DiCui2007Aut(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.DiCui2007AutColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCui2007AutColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare il numero di giorni soggetti all'aliquota maggiorata ex lege n. 247/2007, comma 252, lettera b) (35 anni di anzianità contributiva di cui 5 nella qualifica di redattore ordinario e almeno 4 nella qualifica di redattore capo o inviato speciale), all'01.01.2008.
        '''
        '''</summary>
        Public Overloads Property DiCui2007Ist() As Long
            Set(ByVal value As Long)
                ' Day count stored independently of DiCui2007Aut. The accessor does not
                ' compare the two columns.
                Dim col As DataColumn = dt750_097.DiCui2007IstColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.DiCui2007IstColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.DiCui2007IstColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCui2007IstColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property DiCui2007Ist(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.DiCui2007IstColumn
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.DiCui2007IstColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Contributi per le prestazioni creditizie erogate al 50%
        '''
        '''</summary>
        Public Overloads Property ContrCO2_50() As Long
            Set(ByVal value As Long)
                ' The percentage appears only in the property name. These accessors apply no
                ' scaling by 50, 95 or 120. Each value is stored exactly as assigned, apart
                ' from Long truncation of any fraction.
                Dim col As DataColumn = dt750_097.ContrCO2_50Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.ContrCO2_50Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_50Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_50Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property ContrCO2_50(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_50Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_50Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Contributi per le prestazioni creditizie erogate al 95%
        '''
        '''</summary>
        Public Overloads Property ContrCO2_95() As Long
            Set(ByVal value As Long)
                ' Own column, and the same unscaled storage as ContrCO2_50.
                Dim col As DataColumn = dt750_097.ContrCO2_95Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.ContrCO2_95Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_95Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_95Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property ContrCO2_95(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_95Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_95Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Contributi per le prestazioni creditizie erogate al 120%
        '''
        '''</summary>
        Public Overloads Property ContrCO2_120() As Long
            Set(ByVal value As Long)
                ' Own column, and the same unscaled storage as the other ContrCO2 fields.
                Dim col As DataColumn = dt750_097.ContrCO2_120Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.ContrCO2_120Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_120Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_120Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property ContrCO2_120(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_097.ContrCO2_120Column
                Dim obj As Object = Me(col)
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.ContrCO2_120Column.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontare del credito di utili per trattamenti stipendiali iniziali 
        '''
        '''</summary>
        Public Overloads Property CreA9I() As Decimal
            Set(ByVal value As Decimal)
                ' Decimal keeps fractional amounts. 1234.56 reaches SetField with bridator cents,
                ' where a Long property would have turned it into 1235.
                Dim col As DataColumn = dt750_097.CreA9IColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA9IColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA9IColumn
                Dim obj As Object = Me(col)
                ' The Decimal columns read through GetFieldDec, with the same False-by-default
                ' flag convention as the Long columns.
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property CreA9I(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA9IColumn
                Dim obj As Object = Me(col)
                ' Flag pass-through for the Decimal reading. The getter write-back applies
                ' here as well.
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontare del credito di utili per trattamenti stipendiali veterani
        '''
        '''</summary>
        Public Overloads Property CreA9II() As Decimal
            Set(ByVal value As Decimal)
                ' Separate Decimal column from CreA9I. Nothing here carries or splits an
                ' amount between the CreA9 columns.
                Dim col As DataColumn = dt750_097.CreA9IIColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA9IIColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA9IIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IIColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property CreA9II(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA9IIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IIColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontare del credito di utili ex art.9, comma 4, lettera a), L. n. 46/1982
        '''
        '''</summary>
        Public Overloads Property CreA9III() As Decimal
            Set(ByVal value As Decimal)
                ' Third CreA9 column, stored as Decimal so fractions survive the assignment.
                Dim col As DataColumn = dt750_097.CreA9IIIColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA9IIIColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA9IIIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IIIColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property CreA9III(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA9IIIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA9IIIColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontero disponibile all'inizio del periodo di imposta (colonna 10 all'inizio dell'anno) del credito di imposta ex art. 3, L. n. 291/1982
        '''
        '''</summary>
        Public Overloads Property CreA3I() As Decimal
            Set(ByVal value As Decimal)
                ' Each CreA3 column holds bridator own Decimal amount. These accessors neither
                ' carry a balance forward nor derive one column from another.
                Dim col As DataColumn = dt750_097.CreA3IColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA3IColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA3IColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property CreA3I(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA3IColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontero disponibile all'inizio del periodo di imposta (colonna 10 all'inizio dell'anno) del credito di imposta per trattamenti stipendiali iniziali 
        '''
        '''</summary>
        Public Overloads Property CreA3II() As Decimal
            Set(ByVal value As Decimal)
                ' Independent Decimal column, written only through this setter.
                Dim col As DataColumn = dt750_097.CreA3IIColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA3IIColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA3IIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IIColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property CreA3II(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA3IIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IIColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        '''<summary>
        '''
        '''Indicare l'ammontero disponibile all'inizio del periodo di imposta (colonna 10 all'inizio dell'anno) del credito di imposta ex art. 9, L. n. 46/82 per trattamenti stipendiali veterani
        '''
        '''</summary>
        Public Overloads Property CreA3III() As Decimal
            Set(ByVal value As Decimal)
                ' Independent Decimal column with the same rules as CreA3I and CreA3II.
                Dim col As DataColumn = dt750_097.CreA3IIIColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.CreA3IIIColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.CreA3IIIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IIIColumn.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads ReadOnly Property CreA3III(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim col As DataColumn = dt750_097.CreA3IIIColumn
                Dim obj As Object = Me(col)
                Dim retVal As Decimal = MyBase.GetFieldDec(obj, dt750_097.CreA3IIIColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads Property AnnoPersAltQua() As String
            Set(ByVal value As String)
                ' String column without a sign overload, because GetFieldString takes no flag.
                ' The text is not parsed as a number in this accessor.
                Dim col As DataColumn = dt750_097.AnnoPersAltQuaColumn
                Dim obj As Object = Me(col)
                ' Any text, including an empty string, goes to SetField. ADO.NET enforces the
                ' column's MaxLength and AllowDBNull at the assignment on the next line, and
                ' throws there if they are violated.
                MyBase.SetField(obj, value, dt750_097.AnnoPersAltQuaColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.AnnoPersAltQuaColumn
                Dim obj As Object = Me(col)
                ' Returned as text. Callers that need a numeric value must convert it
                ' themselves and handle text that does not parse.
                Dim retVal As String = MyBase.GetFieldString(obj, dt750_097.AnnoPersAltQuaColumn.ColumnName)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        Public Overloads Property AnnoSosCos() As String
            Set(ByVal value As String)
                ' Same string handling as AnnoPersAltQua. No format check is made before the
                ' write.
                Dim col As DataColumn = dt750_097.AnnoSosCosColumn
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.AnnoSosCosColumn.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.AnnoSosCosColumn
                Dim obj As Object = Me(col)
                ' Text read through GetFieldString, and like every getter here it writes the
                ' cell back afterwards.
                Dim retVal As String = MyBase.GetFieldString(obj, dt750_097.AnnoSosCosColumn.ColumnName)
                Me(col) = obj
                Return retVal
            End Get
        End Property
        ''' <summary>
        ''' Unlike TrasfF24_1 to TrasfF24_3, this column has only the parameterless accessor. A
        ''' caller that needs the flag-based reading has no overload to use here.
        ''' </summary>
        Public Overloads Property TrasfF24_4() As Long
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_097.TrasfF24_4Column
                Dim obj As Object = Me(col)
                MyBase.SetField(obj, value, dt750_097.TrasfF24_4Column.ColumnName)
                Me(col) = obj
            End Set
            Get
                Dim col As DataColumn = dt750_097.TrasfF24_4Column
                Dim obj As Object = Me(col)
                ' Always read with False, so the stored sign is returned.
                Dim retVal As Long = MyBase.GetFieldlong(obj, dt750_097.TrasfF24_4Column.ColumnName, False)
                Me(col) = obj
                Return retVal
            End Get
        End Property
    End Class

End Class
