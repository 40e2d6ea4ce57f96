/*
 * Stores the same booking, guest, room, stay-date, tourist-tax and amount data as Destinatari,
 * together with its Addebiti list, and announces each change. Destinatari, Destinataricamere and
 * Destinatarigruppi each derive from ZENRELORModel on their own and share no other base type. A
 * property added to one is therefore absent from the others, and code that moves data between them
 * has to map each property by name.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace ContiInCasa.Model
{
    /// <summary>
    /// A room-level recipient. It has the same fields as Destinatari except swGruppoEffettivo and
    /// DataPrenotazione. Each setter calls OnPropertyChanged with bridator own property name, even for
    /// an unchanged value.
    /// </summary>
    public class Destinataricamere : ZENRELORModel
    {
        private int id;
        private Int32 progressivoprenotazione;
        private string descrizioneprenotazione;
        private string nomeospite;
        private string nomeagenzia;
        private Int32? idclifor;
        private string codice;
        private string camera;
        private string descrizione;
        private string arrangiamento;
        private int idstruttura;
        private bool swcontiseparati;
        private decimal? totalesoggiorno;
        private decimal? totaleextras;
        private decimal? totaletaxsogg;
        private string esenzionetassasoggiorno;
        private DateTime? decorrenzaesenzionetassasoggiorno;
        private decimal? tassasoggiornoeffettuata;
        private DateTime? dataarrivo;
        private DateTime? datapartenza;
        private string addebito;
        private decimal? acconto;
        private decimal? residuo;
        /// <summary>
        /// Public, unlike the other fields, so writing it directly skips the OnPropertyChanged call
        /// made by the Totale setter.
        /// </summary>
        public decimal? totale;
        /// <summary>
        /// Only set through ListaAddebiti. It stays null until a collection is assigned, so readers
        /// must check for null before iterating.
        /// </summary>
        private ObservableCollection<Addebiti> listaaddebiti;

        /// <summary>
        /// A non-nullable int, so an unset record reads as 0 rather than null.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }
        public Int32 ProgressivoPrenotazione { get { return progressivoprenotazione; } set { progressivoprenotazione = value; OnPropertyChanged(nameof(ProgressivoPrenotazione)); } }
        
        public string DescrizionePrenotazione { get { return descrizioneprenotazione; } set { descrizioneprenotazione = value; OnPropertyChanged(nameof(DescrizionePrenotazione)); } }
        public string NomeOspite { get { return nomeospite; } set { nomeospite = value; OnPropertyChanged(nameof(NomeOspite)); } }
        public string NomeAgenzia { get { return nomeagenzia; } set { nomeagenzia = value; OnPropertyChanged(nameof(NomeAgenzia)); } }
        /// <summary>
        /// May be null when the recipient has no IdClifor.
        /// </summary>
        public Int32? IdClifor { get { return idclifor; } set { idclifor = value; OnPropertyChanged(nameof(IdClifor)); } }
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged(nameof(Codice)); } }
        public string Camera { get { return camera; } set { camera = value; OnPropertyChanged(nameof(Camera)); } }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        public string Arrangiamento { get { return arrangiamento; } set { arrangiamento = value; OnPropertyChanged(nameof(Arrangiamento)); } }
        /// <summary>
        /// Int32 and int are the same type, so IdStruttura stores the same kind of value as the Id
        /// field.
        /// </summary>
        public Int32 IdStruttura { get { return idstruttura; } set { idstruttura = value; OnPropertyChanged(nameof(IdStruttura)); } }
        public bool swContiSeparati { get { return swcontiseparati; } set { swcontiseparati = value; OnPropertyChanged(nameof(swContiSeparati)); } }
        /// <summary>
        /// Assigning a new collection notifies ListaAddebiti. Changes made inside the existing
        /// collection raise only its CollectionChanged event.
        /// </summary>
        public ObservableCollection<Addebiti> ListaAddebiti { get { return listaaddebiti; } set { listaaddebiti = value; OnPropertyChanged(nameof(ListaAddebiti)); } }
        /// <summary>
        /// Null and 0 are distinct here. Lifted arithmetic on these nullable decimals returns null
        /// when either operand is null; for example, 100 + null gives null, not 100.
        /// </summary>
        public decimal? TotaleSoggiorno { get { return totalesoggiorno; } set { totalesoggiorno = value; OnPropertyChanged(nameof(TotaleSoggiorno)); } }
        public decimal? TotaleExtras { get { return totaleextras; } set { totaleextras = value; OnPropertyChanged(nameof(TotaleExtras)); } }
        public decimal? TotaleTaxSogg { get { return totaletaxsogg; } set { totaletaxsogg = value; OnPropertyChanged(nameof(TotaleTaxSogg)); } }
        public string EsenzioneTassaSoggiorno { get { return esenzionetassasoggiorno; } set { esenzionetassasoggiorno = value; OnPropertyChanged(nameof(EsenzioneTassaSoggiorno)); } }
        public DateTime? DecorrenzaEsenzioneTassaSoggiorno { get { return decorrenzaesenzionetassasoggiorno; } set { decorrenzaesenzionetassasoggiorno = value; OnPropertyChanged(nameof(DecorrenzaEsenzioneTassaSoggiorno)); } }
        public decimal? TassaSoggiornoEffettuata { get { return tassasoggiornoeffettuata; } set { tassasoggiornoeffettuata = value; OnPropertyChanged(nameof(TassaSoggiornoEffettuata)); } }
        public DateTime? DataArrivo { get { return dataarrivo; } set { dataarrivo = value; OnPropertyChanged(nameof(DataArrivo)); } }
        public DateTime? DataPartenza { get { return datapartenza; } set { datapartenza = value; OnPropertyChanged(nameof(DataPartenza)); } }
        /// <summary>
        /// A plain string. Nothing in this class validates or parses it.
        /// </summary>
        public string Addebito { get { return addebito; } set { addebito = value; OnPropertyChanged(nameof(Addebito)); } }
        public decimal? Acconto { get { return acconto; } set { acconto = value; OnPropertyChanged(nameof(Acconto)); } }
        public decimal? Residuo { get { return residuo; } set { residuo = value; OnPropertyChanged(nameof(Residuo)); } }
        /// <summary>
        /// Here, as with every setter in the class, nameof keeps the notified string equal to the
        /// property name, so renaming it cannot leave listeners on a stale name.
        /// </summary>
        public decimal? Totale { get { return totale; } set { totale = value; OnPropertyChanged(nameof(Totale)); } }
    }
}
