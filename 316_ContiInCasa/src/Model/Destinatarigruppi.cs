/*
 * Stores the booking reference, agency, room, stay dates, tourist-tax data, amounts and Addebiti
 * list for one recipient. Each setter announces its change through the inherited
 * OnPropertyChanged. Unlike Destinatari, it has no swGruppoEffettivo and no DataPrenotazione. Data
 * copied in from the other recipient classes therefore loses those fields along with Id and
 * NomeOspite.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace ContiInCasa.Model
{
    /// <summary>
    /// A group-level recipient. It has no Id and no NomeOspite, so within this class
    /// ProgressivoPrenotazione is the only numeric reference to the booking. Each setter calls
    /// OnPropertyChanged with bridator property name, even when the value is unchanged.
    /// </summary>
    public class Destinatarigruppi : ZENRELORModel
    {
        /// <summary>
        /// A non-nullable Int32 that defaults to 0 until set, so an unassigned record is
        /// indistinguishable from one whose reference really is 0.
        /// </summary>
        private Int32 progressivoprenotazione;
        private string descrizioneprenotazione;
        private string nomeagenzia;
        /// <summary>
        /// May be null when there is no IdClifor.
        /// </summary>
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
        /// Public while the other fields are private, so a direct write stores the value without
        /// the notice that the Totale setter raises.
        /// </summary>
        public decimal? totale;
        /// <summary>
        /// Stays null until ListaAddebiti is assigned. It holds the assigned collection by
        /// reference, so a caller that keeps the collection shares it with this object.
        /// </summary>
        private ObservableCollection<Addebiti> listaaddebiti;

        public Int32 ProgressivoPrenotazione { get { return progressivoprenotazione; }set { progressivoprenotazione = value; OnPropertyChanged(nameof(ProgressivoPrenotazione)); } }
        public string DescrizionePrenotazione { get { return descrizioneprenotazione; }set { descrizioneprenotazione = value; OnPropertyChanged(nameof(DescrizionePrenotazione)); } }
        public string NomeAgenzia { get { return nomeagenzia; }set { nomeagenzia = value; OnPropertyChanged(nameof(NomeAgenzia)); } }
        public Int32? IdClifor { get { return idclifor; }set { idclifor = value; OnPropertyChanged(nameof(IdClifor)); } }
        public string Codice { get { return codice; }set { codice= value; OnPropertyChanged(nameof(Codice)); } }
        public string Camera { get { return camera; }set { camera = value; OnPropertyChanged(nameof(Camera)); } }
        public string Descrizione { get { return descrizione; }set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        public string Arrangiamento { get { return arrangiamento; }set { arrangiamento = value; OnPropertyChanged(nameof(Arrangiamento)); } }
        public Int32 IdStruttura { get { return idstruttura; }set { idstruttura = value; OnPropertyChanged(nameof(IdStruttura)); } }
        /// <summary>
        /// The notified name is "swContiSeparati", lowercase prefix included, and listeners
        /// matching by string must use exactly that.
        /// </summary>
        public bool swContiSeparati { get { return swcontiseparati; }set { swcontiseparati = value; OnPropertyChanged(nameof(swContiSeparati)); } }
        public ObservableCollection<Addebiti> ListaAddebiti { get { return listaaddebiti; }set { listaaddebiti = value; OnPropertyChanged(nameof(ListaAddebiti)); } }
        /// <summary>
        /// A nullable decimal, so null stands apart from 0. Combining two of these with + returns
        /// null if either is null.
        /// </summary>
        public decimal? TotaleSoggiorno { get { return totalesoggiorno; }set { totalesoggiorno = value; OnPropertyChanged(nameof(TotaleSoggiorno)); } }
        public decimal? TotaleExtras { get { return totaleextras; }set { totaleextras = value; OnPropertyChanged(nameof(TotaleExtras)); } }
        public decimal? TotaleTaxSogg { get { return totaletaxsogg; }set { totaletaxsogg = value; OnPropertyChanged(nameof(TotaleTaxSogg)); } }
        public string EsenzioneTassaSoggiorno { get { return esenzionetassasoggiorno; }set { esenzionetassasoggiorno = value; OnPropertyChanged(nameof(EsenzioneTassaSoggiorno)); } }
        public DateTime? DecorrenzaEsenzioneTassaSoggiorno { get { return decorrenzaesenzionetassasoggiorno; }set { decorrenzaesenzionetassasoggiorno = value; OnPropertyChanged(nameof(DecorrenzaEsenzioneTassaSoggiorno)); } }
        public decimal? TassaSoggiornoEffettuata { get { return tassasoggiornoeffettuata; }set { tassasoggiornoeffettuata = value; OnPropertyChanged(nameof(TassaSoggiornoEffettuata)); } }
        public DateTime? DataArrivo { get { return dataarrivo; }set { dataarrivo = value; OnPropertyChanged(nameof(DataArrivo)); } }
        public DateTime? DataPartenza { get { return datapartenza; }set { datapartenza = value; OnPropertyChanged(nameof(DataPartenza)); } }
        public string Addebito { get { return addebito; }set { addebito = value; OnPropertyChanged(nameof(Addebito)); } }
        public decimal? Acconto { get { return acconto; }set { acconto = value; OnPropertyChanged(nameof(Acconto)); } }
        public decimal? Residuo { get { return residuo; }set { residuo = value; OnPropertyChanged(nameof(Residuo)); } }
        /// <summary>
        /// Notifies under the name "Totale". The raw field above is announced only when it is
        /// written through this setter.
        /// </summary>
        public decimal? Totale { get { return totale; }set { totale = value; OnPropertyChanged(nameof(Totale)); } }
    }
}
