Option Strict Off
Option Explicit On


Imports System


Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_088 As _BIL_088DataTable
        
        Public Property Var_OraCCIAA() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.Var_OraCCIAAColumn), Me.dtBIL_088.Var_OraCCIAAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.Var_OraCCIAAColumn), Value, Me.dtBIL_088.Var_OraCCIAAColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_SiglaOpCCIAA() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.Var_SiglaOpCCIAAColumn), Me.dtBIL_088.Var_SiglaOpCCIAAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.Var_SiglaOpCCIAAColumn), Value, Me.dtBIL_088.Var_SiglaOpCCIAAColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumPratica() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.NumPraticaColumn), Me.dtBIL_088.NumPraticaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.NumPraticaColumn), Value, Me.dtBIL_088.NumPraticaColumn.ColumnName)
            End Set
        End Property
        
        Public Property ArcPratica() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.ArcPraticaColumn), Me.dtBIL_088.ArcPraticaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.ArcPraticaColumn), Value, Me.dtBIL_088.ArcPraticaColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompilaS3() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CompilaS3Column), Me.dtBIL_088.CompilaS3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CompilaS3Column), Value, Me.dtBIL_088.CompilaS3Column.ColumnName)
            End Set
        End Property
        
        Public Property CompilaModS() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CompilaModSColumn), Me.dtBIL_088.CompilaModSColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CompilaModSColumn), Value, Me.dtBIL_088.CompilaModSColumn.ColumnName)
            End Set
        End Property
        
        Public Property ConfermaSoci() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.ConfermaSociColumn), Me.dtBIL_088.ConfermaSociColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.ConfermaSociColumn), Value, Me.dtBIL_088.ConfermaSociColumn.ColumnName)
            End Set
        End Property
        
        Public Property Filler18() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.Filler18Column), Me.dtBIL_088.Filler18Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.Filler18Column), Value, Me.dtBIL_088.Filler18Column.ColumnName)
            End Set
        End Property
        
        Public Property BarrTracont() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.BarrTracontColumn), Me.dtBIL_088.BarrTracontColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.BarrTracontColumn), Value, Me.dtBIL_088.BarrTracontColumn.ColumnName)
            End Set
        End Property
        
        Public Property LavDocWordFinito() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.LavDocWordFinitoColumn), Me.dtBIL_088.LavDocWordFinitoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.LavDocWordFinitoColumn), Value, Me.dtBIL_088.LavDocWordFinitoColumn.ColumnName)
            End Set
        End Property
        
        Public Property BilancioWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.BilancioWGenColumn), Me.dtBIL_088.BilancioWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.BilancioWGenColumn), Value, Me.dtBIL_088.BilancioWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property SituPatrWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.SituPatrWGenColumn), Me.dtBIL_088.SituPatrWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.SituPatrWGenColumn), Value, Me.dtBIL_088.SituPatrWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property RelaGestWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.RelaGestWGenColumn), Me.dtBIL_088.RelaGestWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.RelaGestWGenColumn), Value, Me.dtBIL_088.RelaGestWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property RelaCollWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.RelaCollWGenColumn), Me.dtBIL_088.RelaCollWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.RelaCollWGenColumn), Value, Me.dtBIL_088.RelaCollWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property RelaReviWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.RelaReviWGenColumn), Me.dtBIL_088.RelaReviWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.RelaReviWGenColumn), Value, Me.dtBIL_088.RelaReviWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property VerbApprWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.VerbApprWGenColumn), Me.dtBIL_088.VerbApprWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.VerbApprWGenColumn), Value, Me.dtBIL_088.VerbApprWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property Verb180gWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.Verb180gWGenColumn), Me.dtBIL_088.Verb180gWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.Verb180gWGenColumn), Value, Me.dtBIL_088.Verb180gWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property VerbNomiWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.VerbNomiWGenColumn), Me.dtBIL_088.VerbNomiWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.VerbNomiWGenColumn), Value, Me.dtBIL_088.VerbNomiWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property VerbAsseWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.VerbAsseWGenColumn), Me.dtBIL_088.VerbAsseWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.VerbAsseWGenColumn), Value, Me.dtBIL_088.VerbAsseWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property VerbRiunWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.VerbRiunWGenColumn), Me.dtBIL_088.VerbRiunWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.VerbRiunWGenColumn), Value, Me.dtBIL_088.VerbRiunWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneBil() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneBilColumn), Me.dtBIL_088.CreazioneBilColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneBilColumn), Value, Me.dtBIL_088.CreazioneBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneConsorzi() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneConsorziColumn), Me.dtBIL_088.CreazioneConsorziColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneConsorziColumn), Value, Me.dtBIL_088.CreazioneConsorziColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneRelaGest() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneRelaGestColumn), Me.dtBIL_088.CreazioneRelaGestColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneRelaGestColumn), Value, Me.dtBIL_088.CreazioneRelaGestColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneRelaColl() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneRelaCollColumn), Me.dtBIL_088.CreazioneRelaCollColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneRelaCollColumn), Value, Me.dtBIL_088.CreazioneRelaCollColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneRelaRevi() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneRelaReviColumn), Me.dtBIL_088.CreazioneRelaReviColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneRelaReviColumn), Value, Me.dtBIL_088.CreazioneRelaReviColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneVerbale() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneVerbaleColumn), Me.dtBIL_088.CreazioneVerbaleColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneVerbaleColumn), Value, Me.dtBIL_088.CreazioneVerbaleColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneVerbAppr() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneVerbApprColumn), Me.dtBIL_088.CreazioneVerbApprColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneVerbApprColumn), Value, Me.dtBIL_088.CreazioneVerbApprColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneVerbDese() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneVerbDeseColumn), Me.dtBIL_088.CreazioneVerbDeseColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneVerbDeseColumn), Value, Me.dtBIL_088.CreazioneVerbDeseColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneNotaDepo() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneNotaDepoColumn), Me.dtBIL_088.CreazioneNotaDepoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneNotaDepoColumn), Value, Me.dtBIL_088.CreazioneNotaDepoColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneNotaInte() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneNotaInteColumn), Me.dtBIL_088.CreazioneNotaInteColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneNotaInteColumn), Value, Me.dtBIL_088.CreazioneNotaInteColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneXbrl() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneXbrlColumn), Me.dtBIL_088.CreazioneXbrlColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneXbrlColumn), Value, Me.dtBIL_088.CreazioneXbrlColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailBilancio() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.MailBilancioColumn), Me.dtBIL_088.MailBilancioColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.MailBilancioColumn), Value, Me.dtBIL_088.MailBilancioColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailConsorzi() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.MailConsorziColumn), Me.dtBIL_088.MailConsorziColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.MailConsorziColumn), Value, Me.dtBIL_088.MailConsorziColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailRelaGest() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.MailRelaGestColumn), Me.dtBIL_088.MailRelaGestColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.MailRelaGestColumn), Value, Me.dtBIL_088.MailRelaGestColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailRelaColl() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.MailRelaCollColumn), Me.dtBIL_088.MailRelaCollColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.MailRelaCollColumn), Value, Me.dtBIL_088.MailRelaCollColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
