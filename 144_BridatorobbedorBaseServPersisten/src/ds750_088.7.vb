Imports System.Data.OleDb


Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region "VistoConf"

        ''' <summary>
        ''' Each accessor passes both the row value and the column name to the base helpers.
        ''' Renaming a column in the table changes what these calls pass, with no edit needed here.
        ''' </summary>
        Public Property VistoConf() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.VistoConfColumn), Me.dt750_088.VistoConfColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.VistoConfColumn), value, Me.dt750_088.VistoConfColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "EsoneroVistoConf"

        Public Property EsoneroVistoConf() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.EsoneroVistoConfColumn), Me.dt750_088.EsoneroVistoConfColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.EsoneroVistoConfColumn), value, Me.dt750_088.EsoneroVistoConfColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "DatPresenta"

        ''' <summary>
        ''' Filing date is held as text. No parsing or format check happens here, so the stored
        ''' format is whatever the caller writes.
        ''' </summary>
        Public Property DatPresenta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresentaColumn), Me.dt750_088.DatPresentaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.DatPresentaColumn), value, Me.dt750_088.DatPresentaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "NumProtTel1"

        Public Property NumProtTel1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel1Column), Me.dt750_088.NumProtTel1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.NumProtTel1Column), value, Me.dt750_088.NumProtTel1Column.ColumnName)
            End Set
        End Property
#End Region

#Region "NumProtTel2"

        Public Property NumProtTel2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel2Column), Me.dt750_088.NumProtTel2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.NumProtTel2Column), value, Me.dt750_088.NumProtTel2Column.ColumnName)
            End Set
        End Property
#End Region

#Region "TipoPres"

        Public Property TipoPres() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.TipoPresColumn), Me.dt750_088.TipoPresColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This is a substring test on the literal list. A Short's text never contains "|",
                ' so text of two or more characters (for example "10" or "-1") can never match.
                ' Only the single digits 0, 1, 2, 3 and 5 pass; 4 is refused here, though
                ' TipoPres_IRAP accepts it.
                If Not "0|1|2|3|5".Contains(value.ToString()) Then
                    ' A refused value leaves the column unchanged. The setter returns normally
                    ' with no exception, so the caller learns of the refusal only from this modal
                    ' box, which blocks until the user closes it.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoPres della tabella 750_088", value.ToString()))
                Else
                    ' Reached only for an allowed code; the Short is stored as given.
                    Me.SetField(Me(Me.dt750_088.TipoPresColumn), value, Me.dt750_088.TipoPresColumn.ColumnName)
                End If
            End Set
        End Property
#End Region

#Region "CerTrib"

        Public Property CerTrib() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CerTribColumn), Me.dt750_088.CerTribColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.CerTribColumn), value, Me.dt750_088.CerTribColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "ScritContab"

        Public Property ScritContab() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ScritContabColumn), Me.dt750_088.ScritContabColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.ScritContabColumn), value, Me.dt750_088.ScritContabColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "InvioAvviso"

        Public Property InvioAvviso() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAvvisoColumn), Me.dt750_088.InvioAvvisoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.InvioAvvisoColumn), value, Me.dt750_088.InvioAvvisoColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "RicezAvviso"

        Public Property RicezAvviso() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAvvisoColumn), Me.dt750_088.RicezAvvisoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.RicezAvvisoColumn), value, Me.dt750_088.RicezAvvisoColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Annotazioni"

        Public Property Annotazioni() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.AnnotazioniColumn), Me.dt750_088.AnnotazioniColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.AnnotazioniColumn), value, Me.dt750_088.AnnotazioniColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "VistoConf_IRAP"

        ''' <summary>
        ''' The IRAP columns mirror the main filing fields but are separate. Writing VistoConf,
        ''' DatPresenta or TipoPres never touches these, and the reverse also holds.
        ''' </summary>
        Public Property VistoConf_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.VistoConf_IRAPColumn), Me.dt750_088.VistoConf_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.VistoConf_IRAPColumn), value, Me.dt750_088.VistoConf_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "DatPresenta_IRAP"

        Public Property DatPresenta_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresenta_IRAPColumn), Me.dt750_088.DatPresenta_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.DatPresenta_IRAPColumn), value, Me.dt750_088.DatPresenta_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "NumProtTel1_IRAP"

        Public Property NumProtTel1_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel1_IRAPColumn), Me.dt750_088.NumProtTel1_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.NumProtTel1_IRAPColumn), value, Me.dt750_088.NumProtTel1_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "NumProtTel2_IRAP"

        Public Property NumProtTel2_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.NumProtTel2_IRAPColumn), Me.dt750_088.NumProtTel2_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.NumProtTel2_IRAPColumn), value, Me.dt750_088.NumProtTel2_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "TipoPres_IRAP"

        Public Property TipoPres_IRAP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.TipoPres_IRAPColumn), Me.dt750_088.TipoPres_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Same substring test as TipoPres, with a different list: only the single digits 0
                ' to 4 pass, and 5 is refused here though TipoPres accepts it.
                If Not "0|1|2|3|4".Contains(value.ToString()) Then
                    ' As with TipoPres, a refused value leaves the column unchanged and the setter
                    ' returns without an exception.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoPres_IRAP della tabella 750_088", value.ToString()))
                Else
                    ' Reached only for an allowed code; the Short is stored as given.
                    Me.SetField(Me(Me.dt750_088.TipoPres_IRAPColumn), value, Me.dt750_088.TipoPres_IRAPColumn.ColumnName)
                End If
            End Set
        End Property
#End Region

#Region "InvioAvviso_IRAP"

        Public Property InvioAvviso_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAvviso_IRAPColumn), Me.dt750_088.InvioAvviso_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.InvioAvviso_IRAPColumn), value, Me.dt750_088.InvioAvviso_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "RicezAvviso_IRAP"

        Public Property RicezAvviso_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAvviso_IRAPColumn), Me.dt750_088.RicezAvviso_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.RicezAvviso_IRAPColumn), value, Me.dt750_088.RicezAvviso_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "InvioAltreCom_IRAP"

        Public Property InvioAltreCom_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.InvioAltreCom_IRAPColumn), Me.dt750_088.InvioAltreCom_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.InvioAltreCom_IRAPColumn), value, Me.dt750_088.InvioAltreCom_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "RicezAltreCom_IRAP"

        Public Property RicezAltreCom_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RicezAltreCom_IRAPColumn), Me.dt750_088.RicezAltreCom_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.RicezAltreCom_IRAPColumn), value, Me.dt750_088.RicezAltreCom_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Scartata_IRAP"

        Public Property Scartata_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Scartata_IRAPColumn), Me.dt750_088.Scartata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Scartata_IRAPColumn), value, Me.dt750_088.Scartata_IRAPColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Data"

        ''' <summary>
        ''' Var_Data, Var_Ora and Var_SiglaOp are three independent columns. Each setter writes only
        ''' bridator own column, so keeping date, time and operator together is up to the caller. No
        ''' stamp is filled in here automatically.
        ''' </summary>
        Public Property Var_Data() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_DataColumn), Me.dt750_088.Var_DataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_DataColumn), value, Me.dt750_088.Var_DataColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Ora"

        Public Property Var_Ora() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_OraColumn), Me.dt750_088.Var_OraColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_OraColumn), value, Me.dt750_088.Var_OraColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_SiglaOp"

        Public Property Var_SiglaOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOpColumn), Me.dt750_088.Var_SiglaOpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_SiglaOpColumn), value, Me.dt750_088.Var_SiglaOpColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Data_Studi"

        ''' <summary>
        ''' Separate stamp triple for the Studi data. It is independent of the Var_ columns above,
        ''' so setting one triple never updates the other.
        ''' </summary>
        Public Property Var_Data_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Data_StudiColumn), Me.dt750_088.Var_Data_StudiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_Data_StudiColumn), value, Me.dt750_088.Var_Data_StudiColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Ora_Studi"

        Public Property Var_Ora_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Ora_StudiColumn), Me.dt750_088.Var_Ora_StudiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_Ora_StudiColumn), value, Me.dt750_088.Var_Ora_StudiColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_SiglaOp_Studi"

        Public Property Var_SiglaOp_Studi() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOp_StudiColumn), Me.dt750_088.Var_SiglaOp_StudiColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_SiglaOp_StudiColumn), value, Me.dt750_088.Var_SiglaOp_StudiColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Data_Red"

        ''' <summary>
        ''' Separate stamp triple for the Red data. It is also independent of the other stamp
        ''' triples.
        ''' </summary>
        Public Property Var_Data_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Data_RedColumn), Me.dt750_088.Var_Data_RedColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_Data_RedColumn), value, Me.dt750_088.Var_Data_RedColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_Ora_Red"

        Public Property Var_Ora_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_Ora_RedColumn), Me.dt750_088.Var_Ora_RedColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_Ora_RedColumn), value, Me.dt750_088.Var_Ora_RedColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Var_SiglaOp_Red"

        Public Property Var_SiglaOp_Red() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Var_SiglaOp_RedColumn), Me.dt750_088.Var_SiglaOp_RedColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Var_SiglaOp_RedColumn), value, Me.dt750_088.Var_SiglaOp_RedColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "DatCtrl"

        ''' <summary>
        ''' Control stamp: date, time and operator are held in three independent columns, none set
        ''' automatically by this class.
        ''' </summary>
        Public Property DatCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatCtrlColumn), Me.dt750_088.DatCtrlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.DatCtrlColumn), value, Me.dt750_088.DatCtrlColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "OraCtrl"

        Public Property OraCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.OraCtrlColumn), Me.dt750_088.OraCtrlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.OraCtrlColumn), value, Me.dt750_088.OraCtrlColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "SiglaOpCtrl"

        Public Property SiglaOpCtrl() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.SiglaOpCtrlColumn), Me.dt750_088.SiglaOpCtrlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.SiglaOpCtrlColumn), value, Me.dt750_088.SiglaOpCtrlColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Data_Sta"

        ''' <summary>
        ''' Data_Sta and Ora_Sta are stored as plain text with no parsing here, and each setter
        ''' writes only bridator own column.
        ''' </summary>
        Public Property Data_Sta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Data_StaColumn), Me.dt750_088.Data_StaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Data_StaColumn), value, Me.dt750_088.Data_StaColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "Ora_Sta"

        Public Property Ora_Sta() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.Ora_StaColumn), Me.dt750_088.Ora_StaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_088.Ora_StaColumn), value, Me.dt750_088.Ora_StaColumn.ColumnName)
            End Set
        End Property
#End Region

    End Class

End Class
