/*
 * Defines data rows for an HACCP module: lots and expiry dates, article movements with
 * abbattimento and stoccaggio data, scheduled and completed article maintenance, file attachments,
 * cleaning assignments per deposit, and flat rows for lists and prints. Classes deriving from
 * ZENRELORModel keep each value in a private field and call OnPropertyChanged with the property
 * name whenever it is set, so bound views refresh. The other classes carry values in plain
 * auto-properties and raise nothing. Four of the notifying classes also implement IDataErrorInfo:
 * each column query re-runs all of that class's required-field checks, sets the inherited IsValid
 * flag for the whole row, and returns a message only for the column asked about. Nothing here
 * reads or writes storage; other code fills and saves these rows.
 */
using Libreria;
using System;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace HACCP.Model
{
    /// <summary>
    /// Lot row with bridator expiry date and stock for a warehouse. Every editable field notifies bound
    /// views when set.
    /// </summary>
    public class Scadenze: ZENRELORModel
    {
        private int idarticolo;
        /// <summary>
        /// Like every notifying property in this file, the setter stores the value and then raises
        /// OnPropertyChanged with a literal name. It does not compare against the old value, so
        /// assigning an equal value still notifies. The literal must match the property name
        /// exactly; after a rename, a mismatched string leaves bound views showing the stale value.
        /// </summary>
        public int IdArticolo
        {
            get { return idarticolo; }
            set { idarticolo = value; OnPropertyChanged("IdArticolo"); }
        }
        private string lotto;
        public string Lotto
        {
            get { return lotto; }
            set { lotto = value; OnPropertyChanged("Lotto"); }
        }
        private DateTime datadocumento;
        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
        }
        private DateTime datascadenza;
        public DateTime DataScadenza
        {
            get { return datascadenza; }
            set { datascadenza = value; OnPropertyChanged("DataScadenza"); }
        }
        private int iddeposito;
        public int IdDeposito
        {
            get { return iddeposito; }
            set { iddeposito = value; OnPropertyChanged("IdDeposito"); }
        }
        /// <summary>
        /// QuantitaLotto and Esistenza below are nullable, so null and 0 are different states. Any
        /// sum or display has to decide what null means, because it does not count as zero by
        /// itself.
        /// </summary>
        private decimal? quantitalotto;
        public decimal? QuantitaLotto
        {
            get { return quantitalotto; }
            set { quantitalotto = value; OnPropertyChanged("QuantitaLotto"); }
        }
        private decimal? esistenza;
        public decimal? Esistenza
        {
            get { return esistenza; }
            set { esistenza = value; OnPropertyChanged("Esistenza"); }
        }
        private string codicearticolo;
        public string CodiceArticolo
        {
            get { return codicearticolo; }
            set { codicearticolo = value; OnPropertyChanged("CodiceArticolo"); }
        }
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        private string deposito;
        public string Deposito
        {
            get { return deposito; }
            set { deposito = value; OnPropertyChanged("Deposito"); }
        }
        private string descrizionescadenza;
        public string DescrizioneScadenza
        {
            get { return descrizionescadenza; }
            set { descrizionescadenza = value; OnPropertyChanged("DescrizioneScadenza"); }
        }
        /// <summary>
        /// saldo and swEsistenza are plain auto-properties with no OnPropertyChanged call, so a
        /// view already bound to this row does not see later changes to them.
        /// </summary>
        public decimal? saldo {  get; set; }
        public bool swEsistenza { get; set; }
    }
    /// <summary>
    /// Plain lot expiry row. Bridator setters raise no change notification, so it suits read-only lists
    /// and bulk use better than binding.
    /// </summary>
    public class ScadenzeLotti: ZENRELORModel
    {
        public int IdArticolo { get; set; }
        public string Lotto { get; set; }
        public DateTime DataScadenza { get; set; }
        public int IdDeposito { get; set; }
        /// <summary>
        /// Quantita is a non-nullable decimal here, unlike QuantitaLotto in Scadenze, so a row with
        /// no amount carries 0 instead of null.
        /// </summary>
        public decimal Quantita { get; set; }
        /// <summary>
        /// GestioneLotti is free text, and no code in this class limits which values it may hold.
        /// </summary>
        public string GestioneLotti { get; set; }
    }
    /// <summary>
    /// Plain row with no base class, so setting its properties notifies nothing and it has no
    /// IsValid flag.
    /// </summary>
    public class TemperatureMancanti
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public DateTime DataTemperatura { get; set; }
        /// <summary>
        /// OraTemperatura is a string beside a DateTime date, so sorting or comparing by it is
        /// textual: "9:00" orders after "10:00".
        /// </summary>
        public string OraTemperatura { get; set; }
        public string TipoIntervento { get; set; }
    }
    /// <summary>
    /// Most dates here are nullable, so each can be absent on a movement. DataDocumento and IdLotto
    /// are not nullable, so unset values show up as DateTime.MinValue and 0.
    /// </summary>
    public class MovimentoArticolo: ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private DateTime? dataabbattimento;
        public DateTime? DataAbbattimento
        {
            get { return dataabbattimento; }
            set { dataabbattimento = value; OnPropertyChanged("DataAbbattimento"); }
        }
        /// <summary>
        /// Duration is a whole number. Bridator unit is not fixed by this type.
        /// </summary>
        private int? durataabbattimento;
        public int? DurataAbbattimento
        {
            get { return durataabbattimento; }
            set { durataabbattimento = value; OnPropertyChanged("DurataAbbattimento"); }
        }
        /// <summary>
        /// IdTecnicoFirma is nullable and unchecked here, while Articolimanutenzioni stores it as a
        /// non-nullable int that must be non-zero.
        /// </summary>
        private int? idtecnicofirma;
        public int? IdTecnicoFirma
        {
            get { return idtecnicofirma; }
            set { idtecnicofirma = value; OnPropertyChanged("IdTecnicoFirma"); }
        }
        private DateTime? datastoccaggio;
        public DateTime? DataStoccaggio
        {
            get { return datastoccaggio; }
            set { datastoccaggio = value; OnPropertyChanged("DataStoccaggio"); }
        }
        /// <summary>
        /// Temperatura is a nullable whole number: fractional values cannot be stored, and null
        /// stays distinct from 0.
        /// </summary>
        private int? temperatura;
        public int? Temperatura
        {
            get { return temperatura; }
            set { temperatura = value; OnPropertyChanged("Temperatura"); }
        }
        private int idlotto;
        public int IdLotto
        {
            get { return idlotto; }
            set { idlotto = value; OnPropertyChanged("IdLotto"); }
        }
        private DateTime? datascadenza;
        public DateTime? DataScadenza
        {
            get { return datascadenza; }
            set { datascadenza = value; OnPropertyChanged("DataScadenza"); }
        }
        private DateTime datadocumento;
        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
        }
        private string numerodocumento;
        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set { numerodocumento = value; OnPropertyChanged("NumeroDocumento"); }
        }
        private string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
        }
    }
    /// <summary>
    /// IdManutenzione is the only nullable id in this class and is not validated, so a row passes
    /// the checks without it.
    /// </summary>
    public class Articoliscadenze: ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private int idarticolo;
        public int IdArticolo
        {
            get { return idarticolo; }
            set { idarticolo = value; OnPropertyChanged("IdArticolo"); }
        }
        private DateTime datascadenza;
        public DateTime DataScadenza
        {
            get { return datascadenza; }
            set { datascadenza = value; OnPropertyChanged("DataScadenza"); }
        }
        private int idtipointervento;
        public int IdTipoIntervento
        {
            get { return idtipointervento; }
            set { idtipointervento = value; OnPropertyChanged("IdTipoIntervento"); }
        }
        private int? idmanutenzione;
        public int? IdManutenzione
        {
            get { return idmanutenzione; }
            set { idmanutenzione = value; OnPropertyChanged("IdManutenzione"); }
        }
        private string codicearticolo;
        public string CodiceArticolo
        {
            get { return codicearticolo; }
            set { codicearticolo = value; OnPropertyChanged("CodiceArticolo"); }
        }
        private string descrizionearticolo;
        public string DescrizioneArticolo
        {
            get { return descrizionearticolo; }
            set { descrizionearticolo = value; OnPropertyChanged("DescrizioneArticolo"); }
        }
        private string tipointervento;
        public string TipoIntervento
        {
            get { return tipointervento; }
            set { tipointervento = value; OnPropertyChanged("TipoIntervento"); }
        }
        /// <summary>
        /// Error always returns null, so the row never reports an object-level message; only the
        /// per-column messages from the indexer appear.
        /// </summary>
        public string Error
        {
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true and every required field is re-checked on each call,
                // whatever column is asked, so after any query IsValid describes the whole row.
                // Example: with IdArticolo 0 and the other two fields set, asking for
                // "DataScadenza" returns null but still leaves IsValid false.
                IsValid = true;
                string sMsg = "Campo obbligatorio";
                string sErr = null;
                // An id of 0 counts as missing, so 0 can never be an accepted choice for these
                // fields.
                if (IdArticolo == 0) { IsValid = false; if (columnName == "IdArticolo") sErr = sMsg; }
                // DateTime.MinValue is the default of a non-nullable DateTime, so a date that was
                // never assigned counts as missing.
                if (DataScadenza == DateTime.MinValue) { IsValid = false; if (columnName == "DataScadenza") sErr = sMsg; }
                if (IdTipoIntervento == 0) { IsValid = false; if (columnName == "IdTipoIntervento") sErr = sMsg; }
                // Returns null when the asked column passes or is not one of the checked columns.
                return sErr;
            }
        }
    }
    /// <summary>
    /// Four fields are required here. IdClifor and IdScadenza are nullable and not checked, so a
    /// row is valid with either one empty.
    /// </summary>
    public class Articolimanutenzioni : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private int idarticolo;
        public int IdArticolo
        {
            get { return idarticolo; }
            set { idarticolo = value; OnPropertyChanged("IdArticolo"); }
        }
        private DateTime datamanutenzione;
        public DateTime DataManutenzione
        {
            get { return datamanutenzione; }
            set { datamanutenzione = value; OnPropertyChanged("DataManutenzione"); }
        }
        private int idtipointervento;
        public int IdTipoIntervento
        {
            get { return idtipointervento; }
            set { idtipointervento = value; OnPropertyChanged("IdTipoIntervento"); }
        }
        private int? idclifor;
        public int? IdClifor
        {
            get { return idclifor; }
            set { idclifor = value; OnPropertyChanged("IdClifor"); }
        }
        private int idtecnicofirma;
        public int IdTecnicoFirma
        {
            get { return idtecnicofirma; }
            set { idtecnicofirma = value; OnPropertyChanged("IdTecnicoFirma"); }
        }
        private string codicearticolo;
        public string CodiceArticolo
        {
            get { return codicearticolo; }
            set { codicearticolo = value; OnPropertyChanged("CodiceArticolo"); }
        }
        private string descrizionearticolo;
        public string DescrizioneArticolo
        {
            get { return descrizionearticolo; }
            set { descrizionearticolo = value; OnPropertyChanged("DescrizioneArticolo"); }
        }
        private string tipointervento;
        public string TipoIntervento
        {
            get { return tipointervento; }
            set { tipointervento = value; OnPropertyChanged("TipoIntervento"); }
        }
        private string fornitore;
        public string Fornitore
        {
            get { return fornitore; }
            set { fornitore = value; OnPropertyChanged("Fornitore"); }
        }
        private string tecnico;
        public string Tecnico
        {
            get { return tecnico; }
            set { tecnico = value; OnPropertyChanged("Tecnico"); }
        }
        private int? idscadenza;
        public int? IdScadenza
        {
            get { return idscadenza; }
            set { idscadenza = value; OnPropertyChanged("IdScadenza"); }
        }
        public string Error
        {
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                // Same pattern as Articoliscadenze: all four checks run on every call. Example: if
                // only IdTecnicoFirma is 0, querying "IdArticolo" returns null while IsValid ends
                // false, and querying "IdTecnicoFirma" returns the message.
                IsValid = true;
                string sMsg = "Campo obbligatorio";
                string sErr = null;
                if (IdArticolo == 0) { IsValid = false; if (columnName == "IdArticolo") sErr = sMsg; }
                if (DataManutenzione == DateTime.MinValue) { IsValid = false; if (columnName == "DataManutenzione") sErr = sMsg; }
                if (IdTipoIntervento == 0) { IsValid = false; if (columnName == "IdTipoIntervento") sErr = sMsg; }
                // Here IdTecnicoFirma is non-nullable and must be non-zero, unlike the nullable
                // field of the same name in MovimentoArticolo.
                if (IdTecnicoFirma == 0) { IsValid = false; if (columnName == "IdTecnicoFirma") sErr = sMsg; }
                return sErr;
            }
        }
    }
    public class Documentiallegati : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private string provenienza;
        /// <summary>
        /// The LunghezzaMax attributes carry per-property numbers (10 here, 999 and 20 below). The
        /// indexer of this class checks only whether a value is present, not these numbers.
        /// </summary>
        [LunghezzaMax(10)]
        public string Provenienza
        {
            get { return provenienza; }
            set { provenienza = value; OnPropertyChanged("Provenienza"); }
        }
        private int idprovenienza;
        public int IdProvenienza
        {
            get { return idprovenienza; }
            set
            {
                // IdProvenienza is set together with Provenienza; both are required by the
                // indexer, so a row with text but id 0, or the reverse, stays invalid.
                idprovenienza = value;
                OnPropertyChanged("IdProvenienza");
            }
        }
        private string fileallegato;
        [LunghezzaMax(999)]
        public string FileAllegato
        {
            get { return fileallegato; }
            set { fileallegato = value; OnPropertyChanged("FileAllegato"); }
        }
        private string nomefile;
        [LunghezzaMax(20)]
        public string NomeFile
        {
            get { return nomefile; }
            set { nomefile = value; OnPropertyChanged("NomeFile"); }
        }
        public string Error
        {
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string sMsg = "Campo obbligatorio";
                string sErr = null;
                // string.IsNullOrEmpty lets a whitespace-only string pass as present.
                if (string.IsNullOrEmpty(Provenienza)) { IsValid = false; if (columnName == "Provenienza") sErr = sMsg; }
                if (IdProvenienza == 0) { IsValid = false; if (columnName == "IdProvenienza") sErr = sMsg; }
                // NomeFile is not checked, so a row is valid with no name as long as FileAllegato
                // is set.
                if (string.IsNullOrEmpty(FileAllegato)) { IsValid = false; if (columnName == "FileAllegato") sErr = sMsg; }
                return sErr;
            }
        }
    }
    /// <summary>
    /// Notifies on every set but does not implement IDataErrorInfo, so nothing in this class marks
    /// fields as required or touches IsValid.
    /// </summary>
    public class LavoriPulizia: ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private string tipotabella;
        public string TipoTabella
        {
            get { return tipotabella; }
            set { tipotabella = value; OnPropertyChanged("TipoTabella"); }
        }
        private string codice;
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
    }
    public class Depositopulizie : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private int iddeposito;
        public int IdDeposito
        {
            get { return iddeposito; }
            set { iddeposito = value; OnPropertyChanged("IdDeposito"); }
        }
        private int idtipopulizia;
        public int IdTipoPulizia
        {
            get { return idtipopulizia; }
            set { idtipopulizia = value; OnPropertyChanged("IdTipoPulizia"); }
        }
        private string codice;
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        public string Error
        {
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string sMsg = "Campo obbligatorio";
                string sErr = null;
                // Only the two ids are checked; Codice and Descrizione may be empty on a valid
                // row.
                if (IdDeposito == 0) { IsValid = false; if (columnName == "IdDeposito") sErr = sMsg; }
                if (IdTipoPulizia == 0) { IsValid = false; if (columnName == "IdTipoPulizia") sErr = sMsg; }
                return sErr;
            }
        }
    }
    /// <summary>
    /// Flat list row with no base class. Most values are nullable, so a row can be listed before
    /// every step has a value.
    /// </summary>
    public class ElencoAbbattimento
    {
        public int IdArticolo { get; set; }
        public string CodiceArticolo { get; set; }
        public string DescrizioneArticolo { get; set; }
        public decimal? Quantita { get; set; }
        /// <summary>
        /// NumeroColli is int? here, while ElencoProduzione stores its count as decimal?, so
        /// copying between the two types needs a conversion.
        /// </summary>
        public int? NumeroColli { get; set; }
        public int? IdDeposito { get; set; }
        public string Deposito { get; set; }
        public DateTime? DataAbbattimento { get; set; }
        public int? DurataAbbattimento { get; set; }
        public DateTime? DataStoccaggio { get; set; }
        public int? Temperatura { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Fornitore { get; set; }
        public string Tecnico { get; set; }
        public string Lotto { get; set; }
        public DateTime? DataScadenza { get; set; }
        /// <summary>
        /// DataFineUtilizzo is a stored value; nothing here derives it from DataScadenza or any
        /// other date.
        /// </summary>
        public DateTime? DataFineUtilizzo { get; set; }
    }
    /// <summary>
    /// Parent and child values sit side by side on one flat row, so a parent with several children
    /// appears on several rows with its parent values repeated.
    /// </summary>
    public class ElencoProduzione
    {
        public string CodiceArticoloPadre { get; set; }
        public string DescrizioneArticoloPadre { get; set; }
        public DateTime DataDocumento { get; set; }
        public string Deposito { get; set; }
        public string LottoPadre { get; set; }
        public decimal? QuantitaPadre { get; set; }
        public decimal? NumeroColliPadre { get; set; }
        public string CodiceArticoloFiglio { get; set; }
        public string DescrizioneArticoloFiglio { get; set; }
        public string LottoFiglio { get; set; }
        public decimal? QuantitaFiglio { get; set; }
    }
    /// <summary>
    /// DataScadenza is required as a non-nullable date, while DataManutenzione is nullable, so a
    /// row can show an expiry with no maintenance date next to it.
    /// </summary>
    public class ElencoScadenzeArticoli
    {
        public DateTime DataScadenza { get; set; }
        public string CodiceArticolo { get; set; }
        public string DescrizioneArticolo { get; set; }
        public string TipoIntervento { get; set; }
        public DateTime? DataManutenzione { get; set; }
        public string Tecnico { get; set; }
    }
    /// <summary>
    /// Flat print row whose DataManutenzione is non-nullable, unlike the one in
    /// ElencoScadenzeArticoli.
    /// </summary>
    public class ElencoManutenzioniArticoli
    {
        public DateTime DataManutenzione { get; set; }
        public string CodiceArticolo { get; set; }
        public string DescrizioneArticolo { get; set; }
        public string TipoIntervento { get; set; }
        public string Fornitore { get; set; }
        public string Tecnico { get; set; }
    }
    /// <summary>
    /// Plain movement row that holds ids together with their display text (Deposito beside
    /// IdDeposito, RagionprineVane beside IdClifor), and no code here keeps each pair consistent.
    /// </summary>
    public class ListaMovimenti
    {
        public int Id { get; set; }
        public int IdMovimentoMagazzino { get; set; }
        public int IdMovimentoMagazzinoArticoli { get; set; }
        public DateTime DataMovimento { get; set; }
        public string NumeroDocumento { get; set; }
        public int Rigo { get; set; }
        public int IdArticolo { get; set; }
        public string ArticoloCodice { get; set; }
        public string ArticoloDescrizione { get; set; }
        /// <summary>
        /// Articolo is a separate string from ArticoloCodice and ArticoloDescrizione; nothing here
        /// builds it from them, so whatever fills the row must set all three.
        /// </summary>
        public string Articolo { get; set; }
        public string Causale { get; set; }
        public string TipoRichiesta { get; set; }
        public int? IdClifor { get; set; }
        public int? IdDeposito { get; set; }
        public string RagionprineVane { get; set; }
        public string Deposito { get; set; }
        public DateTime? DataScadenza { get; set; }
        public string Lotto { get; set; }
        public string Matricola { get; set; }
        public string CodiceOriginePesca { get; set; }
        public string CodiceModalitaPesca { get; set; }
        public string GestioneLotti { get; set; }
        /// <summary>
        /// Quantita and IdReferente are non-nullable, so a missing amount or referent shows as 0.
        /// </summary>
        public decimal Quantita { get; set; }
        public int IdReferente { get; set; }
        public string RagionprineVaneReferente { get; set; }
    }
    /// <summary>
    /// Two-field print row that pairs a deposit name with a quantity.
    /// </summary>
    public class StampaRitiro
    {
        public string Deposito { get; set; }
        public decimal Quantita { get; set; }
    }
    /// <summary>
    /// Plain row with no validation; code that reads it must handle null for any of its string
    /// fields.
    /// </summary>
    public class ClientiFornitori
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public string RagionprineVane { get; set; }
        /// <summary>
        /// Codice is an int, so leading zeros are lost and cannot be shown back from this field.
        /// </summary>
        public int Codice { get; set; }
        public string RicercaBreve { get; set; }
        public string CodiceFiscale { get; set; }
        public string PartitaIva { get; set; }
        public string DescrizioneInterna { get; set; }
        public string CondizionePagamento { get; set; }
        public string Telefono { get; set; }
        public string Iban { get; set; }
        /// <summary>
        /// swRaggruppamentoEffetti is bool?, so it has three states and null must be handled apart
        /// from false.
        /// </summary>
        public bool? swRaggruppamentoEffetti { get; set; }
        public int? IdSettoreAttivita { get; set; }
        public string Nazione { get; set; }
        public short? IdRegione { get; set; }
        public short? IdProvincia { get; set; }
        public string Zona { get; set; }
    }
    /// <summary>
    /// Minimal movement header row: id, date and deposit id.
    /// </summary>
    public class ListaMovimentiMagazzino
    {
        public int Id { get; set; }
        public DateTime DataMovimento { get; set; }
        public int IdDeposito { get; set; }
    }
    /// <summary>
    /// Quantita is non-nullable here, so a row with no amount carries 0.
    /// </summary>
    public class ElencoNonConforme
    {
        public string Deposito { get; set; }
        public string CodiceArticolo { get; set; }
        public string DescrizioneArticolo { get; set; }
        public DateTime DataMovimento { get; set; }
        public string Lotto { get; set; }
        public decimal Quantita { get; set; }
    }
    /// <summary>
    /// Print row with thirteen numbered slots repeated across three groups: text in PuliziaNN and
    /// flags in swSanificazioneNN and swNoOperativoNN. Adding a slot means adding a member to each
    /// group.
    /// </summary>
    public class Stampasanificazioni
    {
        public DateTime DataSanificazione { get; set; }
        public string Pulizia01 { get; set; }
        public string Pulizia02 { get; set; }
        public string Pulizia03 { get; set; }
        public string Pulizia04 { get; set; }
        public string Pulizia05 { get; set; }
        public string Pulizia06 { get; set; }
        public string Pulizia07 { get; set; }
        public string Pulizia08 { get; set; }
        public string Pulizia09 { get; set; }
        public string Pulizia10 { get; set; }
        public string Pulizia11 { get; set; }
        public string Pulizia12 { get; set; }
        public string Pulizia13 { get; set; }
        /// <summary>
        /// Each flag is bool?, so null is a third state next to true and false and a print must
        /// decide how to show it.
        /// </summary>
        public bool? swSanificazione01 { get; set; }
        public bool? swSanificazione02 { get; set; }
        public bool? swSanificazione03 { get; set; }
        public bool? swSanificazione04 { get; set; }
        public bool? swSanificazione05 { get; set; }
        public bool? swSanificazione06 { get; set; }
        public bool? swSanificazione07 { get; set; }
        public bool? swSanificazione08 { get; set; }
        public bool? swSanificazione09 { get; set; }
        public bool? swSanificazione10 { get; set; }
        public bool? swSanificazione11 { get; set; }
        public bool? swSanificazione12 { get; set; }
        public bool? swSanificazione13 { get; set; }
        public bool? swNoOperativo01 { get; set; }
        public bool? swNoOperativo02 { get; set; }
        public bool? swNoOperativo03 { get; set; }
        public bool? swNoOperativo04 { get; set; }
        public bool? swNoOperativo05 { get; set; }
        public bool? swNoOperativo06 { get; set; }
        public bool? swNoOperativo07 { get; set; }
        public bool? swNoOperativo08 { get; set; }
        public bool? swNoOperativo09 { get; set; }
        public bool? swNoOperativo10 { get; set; }
        public bool? swNoOperativo11 { get; set; }
        public bool? swNoOperativo12 { get; set; }
        public bool? swNoOperativo13 { get; set; }
        /// <summary>
        /// Firma is a single string for the whole row, not one per slot.
        /// </summary>
        public string Firma { get; set; }
    }
    /// <summary>
    /// Smallest article row: id, code and description, with no notification or validation.
    /// </summary>
    public class Articoli
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
