Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        '''<summary>
        ''' Rappresenta il campo Codice della variazione in aumento altre causali
        '''</summary>
        Public Property Cod5AltVarAum() As String
            Get
                ' The cell is looked up by the column object, and the name comes from that
                ' same object, so the value and the name given to the helper always refer to
                ' the same column.
                Return Me.GetFieldString(Me(Me.dt750_040.Cod5AltVarAumColumn), Me.dt750_040.Cod5AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Only the code column is written here. The matching amount Imp5AltVarAum has
                ' bridator own setter, so a caller that sets one and not the other leaves them out
                ' of step.
                Me.SetField(Of String)(Me(Me.dt750_040.Cod5AltVarAumColumn), value, Me.dt750_040.Cod5AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property Imp5AltVarAum() As Int64
            Get
                ' Plain reads always pass False for the negative flag. Callers who want the
                ' other reading must use the overload that takes bolNegative.
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp5AltVarAumColumn), Me.dt750_040.Imp5AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                ' The current cell value is passed to SetField together with the new value and
                ' the column name. The value is typed Int64, so amounts up to
                ' 9,223,372,036,854,775,807 are accepted as they are.
                Me.SetField(Of Int64)(Me(Me.dt750_040.Imp5AltVarAumColumn), value, Me.dt750_040.Imp5AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property Imp5AltVarAum(ByVal bolNegative As Boolean) As Int64
            Get
                ' This overload differs from the parameterless getter only in passing on the
                ' caller's flag, so Imp5AltVarAum(False) gives the same read as
                ' Imp5AltVarAum(). It is read-only, so writes always go through the
                ' parameterless property. VB allows both under one name because they differ in
                ' parameter count.
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp5AltVarAumColumn), Me.dt750_040.Imp5AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Codice della variazione in aumento altre causali
        '''</summary>
        Public Property Cod6AltVarAum() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod6AltVarAumColumn), Me.dt750_040.Cod6AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_040.Cod6AltVarAumColumn), value, Me.dt750_040.Cod6AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property Imp6AltVarAum() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp6AltVarAumColumn), Me.dt750_040.Imp6AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.Imp6AltVarAumColumn), value, Me.dt750_040.Imp6AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property Imp6AltVarAum(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp6AltVarAumColumn), Me.dt750_040.Imp6AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Codice della variazione in aumento altre causali
        '''</summary>
        Public Property Cod11AltVarAum() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod11AltVarAumColumn), Me.dt750_040.Cod11AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_040.Cod11AltVarAumColumn), value, Me.dt750_040.Cod11AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property Imp11AltVarAum() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp11AltVarAumColumn), Me.dt750_040.Imp11AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.Imp11AltVarAumColumn), value, Me.dt750_040.Imp11AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property Imp11AltVarAum(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp11AltVarAumColumn), Me.dt750_040.Imp11AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Codice della variazione in aumento altre causali
        '''</summary>
        Public Property Cod14AltVarAum() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod14AltVarAumColumn), Me.dt750_040.Cod14AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_040.Cod14AltVarAumColumn), value, Me.dt750_040.Cod14AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property Imp14AltVarAum() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp14AltVarAumColumn), Me.dt750_040.Imp14AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.Imp14AltVarAumColumn), value, Me.dt750_040.Imp14AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property Imp14AltVarAum(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp14AltVarAumColumn), Me.dt750_040.Imp14AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Descrizione
        '''</summary>
        Public Property Cod99AltVarAum() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod99AltVarAumColumn), Me.dt750_040.Cod99AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_040.Cod99AltVarAumColumn), value, Me.dt750_040.Cod99AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property AltVarAumDivSucc() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarAumDivSuccColumn), Me.dt750_040.AltVarAumDivSuccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.AltVarAumDivSuccColumn), value, Me.dt750_040.AltVarAumDivSuccColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property AltVarAumDivSucc(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarAumDivSuccColumn), Me.dt750_040.AltVarAumDivSuccColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property AltVarAum() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarAumColumn), Me.dt750_040.AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.AltVarAumColumn), value, Me.dt750_040.AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property AltVarAum(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarAumColumn), Me.dt750_040.AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo del totale della variazione in aumento
        '''</summary>
        Public Property TotVarAumento() As Int64
            Get
                ' The total is stored like any other column. These accessors never add the
                ' single increases into it, so after changing any of them the caller has to
                ' set the total again if it is to match.
                Return Me.GetFieldlong(Me(Me.dt750_040.TotVarAumentoColumn), Me.dt750_040.TotVarAumentoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.TotVarAumentoColumn), value, Me.dt750_040.TotVarAumentoColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo del totale della variazione in aumento
        '''</summary>
        Public ReadOnly Property TotVarAumento(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotVarAumentoColumn), Me.dt750_040.TotVarAumentoColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo dell'ammontare dei marchi d'immobilizzazione materiale e/o i costi acquisto beni immobilizzabili
        '''</summary>
        Public Property AmmMarchiAvv() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmMarchiAvvColumn), Me.dt750_040.AmmMarchiAvvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.AmmMarchiAvvColumn), value, Me.dt750_040.AmmMarchiAvvColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo dell'ammontare dei marchi d'immobilizzazione materiale e/o i costi acquisto beni immobilizzabili
        '''</summary>
        Public ReadOnly Property AmmMarchiAvv(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmMarchiAvvColumn), Me.dt750_040.AmmMarchiAvvColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo dell'utile d'esercizio di fondi d'investimento mobiliare chiusi di cui alla L 344/2003
        '''</summary>
        Public Property UtilFndRiscOnDed() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.UtilFndRiscOnDedColumn), Me.dt750_040.UtilFndRiscOnDedColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.UtilFndRiscOnDedColumn), value, Me.dt750_040.UtilFndRiscOnDedColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo dell'utile d'esercizio di fondi d'investimento mobiliare chiusi di cui alla L 344/2003
        '''</summary>
        Public ReadOnly Property UtilFndRiscOnDed(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.UtilFndRiscOnDedColumn), Me.dt750_040.UtilFndRiscOnDedColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property VarDimIASIFRSc1() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDimIASIFRSc1Column), Me.dt750_040.VarDimIASIFRSc1Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.VarDimIASIFRSc1Column), value, Me.dt750_040.VarDimIASIFRSc1Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public ReadOnly Property VarDimIASIFRSc1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDimIASIFRSc1Column), Me.dt750_040.VarDimIASIFRSc1Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property VarDimIASIFRS() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDimIASIFRSColumn), Me.dt750_040.VarDimIASIFRSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.VarDimIASIFRSColumn), value, Me.dt750_040.VarDimIASIFRSColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public ReadOnly Property VarDimIASIFRS(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDimIASIFRSColumn), Me.dt750_040.VarDimIASIFRSColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Numero giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGItaVarDim1() As Short
            Get
                ' Day counts are Short, which holds -32768 to 32767. They are read without a
                ' negative flag, and there is no overload that takes one.
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGItaVarDim1Column), Me.dt750_040.NumGGItaVarDim1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Callers compiled with Option Strict Off may assign an Integer here. A value
                ' outside the Short range, such as 40000, raises OverflowException at the
                ' conversion, before SetField is reached.
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGItaVarDim1Column), value, Me.dt750_040.NumGGItaVarDim1Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Numero giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGItaVarDim2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGItaVarDim2Column), Me.dt750_040.NumGGItaVarDim2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGItaVarDim2Column), value, Me.dt750_040.NumGGItaVarDim2Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Numero giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGItaVarDim3() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGItaVarDim3Column), Me.dt750_040.NumGGItaVarDim3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGItaVarDim3Column), value, Me.dt750_040.NumGGItaVarDim3Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo 4 chiffre Numero  giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGEstVarDim1() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGEstVarDim1Column), Me.dt750_040.NumGGEstVarDim1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGEstVarDim1Column), value, Me.dt750_040.NumGGEstVarDim1Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo 4 chiffre Numero  giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGEstVarDim2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGEstVarDim2Column), Me.dt750_040.NumGGEstVarDim2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGEstVarDim2Column), value, Me.dt750_040.NumGGEstVarDim2Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo 4 chiffre Numero  giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGEstVarDim3() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGEstVarDim3Column), Me.dt750_040.NumGGEstVarDim3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGEstVarDim3Column), value, Me.dt750_040.NumGGEstVarDim3Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public Property SpeTrasCorrVarDim1() As Int64
            Get
                ' SpeTrasCorrVarDim1, 2 and 3 are three separate columns. Each setter writes
                ' only bridator own column, and none of them updates TotCostiTrasVarDim1.
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim1Column), Me.dt750_040.SpeTrasCorrVarDim1Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.SpeTrasCorrVarDim1Column), value, Me.dt750_040.SpeTrasCorrVarDim1Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public ReadOnly Property SpeTrasCorrVarDim1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim1Column), Me.dt750_040.SpeTrasCorrVarDim1Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public Property SpeTrasCorrVarDim2() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim2Column), Me.dt750_040.SpeTrasCorrVarDim2Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.SpeTrasCorrVarDim2Column), value, Me.dt750_040.SpeTrasCorrVarDim2Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public ReadOnly Property SpeTrasCorrVarDim2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim2Column), Me.dt750_040.SpeTrasCorrVarDim2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public Property SpeTrasCorrVarDim3() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim3Column), Me.dt750_040.SpeTrasCorrVarDim3Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.SpeTrasCorrVarDim3Column), value, Me.dt750_040.SpeTrasCorrVarDim3Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public ReadOnly Property SpeTrasCorrVarDim3(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim3Column), Me.dt750_040.SpeTrasCorrVarDim3Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo del totale dei costi di transizione variazioni in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public Property TotCostiTrasVarDim1() As Int64
            Get
                ' Unlike the other amounts in this row, this total has no overload taking
                ' bolNegative, so bridator reads always pass False.
                Return Me.GetFieldlong(Me(Me.dt750_040.TotCostiTrasVarDim1Column), Me.dt750_040.TotCostiTrasVarDim1Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.TotCostiTrasVarDim1Column), value, Me.dt750_040.TotCostiTrasVarDim1Column.ColumnName)
            End Set
        End Property

    End Class

End Class
