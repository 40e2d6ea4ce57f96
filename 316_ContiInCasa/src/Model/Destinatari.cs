/*
 * Holds one recipient's booking record: reference numbers, guest and agency names, room, stay
 * dates, tourist-tax exemption data, the money fields from TotaleSoggiorno through Totale, and its
 * list of Addebiti. Nothing here computes one amount from another, so any relation between
 * TotaleSoggiorno, TotaleExtras, Acconto, Residuo and Totale comes from the code that fills them.
 * The change notices go through OnPropertyChanged, which the class inherits from ZENRELORModel.
 * Every property passes through that call except DataPrenotazione.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace ContiInCasa.Model
{
    /// <summary>
    /// One bill recipient, typically a guest. Each setter stores the value and then calls
    /// OnPropertyChanged with bridator own property name. The call happens even when the new value
    /// equals the old one.
    /// </summary>
    public class Destinatari:ZENRELORModel
    {
        private int id;
        private Int32 progressivoprenotazione;
        private string descrizioneprenotazione;
        private bool swgruppoeffettivo;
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
        /// Unlike the other backing fields this one is public, so assigning it directly stores the
        /// value without the OnPropertyChanged call that the Totale setter makes.
        /// </summary>
        public decimal? totale;
        /// <summary>
        /// Holds a reference to the caller's collection, not a copy.
        /// </summary>
        private ObservableCollection<Addebiti> listaaddebiti;

        /// <summary>
        /// nameof produces the property name at compile time, so renaming a property keeps the
        /// notified string in step with it.
        /// </summary>
        public int Id { get { return id; }set { id = value; OnPropertyChanged(nameof(Id)); } }
        public Int32 ProgressivoPrenotazione { get { return progressivoprenotazione; }set { progressivoprenotazione = value; OnPropertyChanged(nameof(ProgressivoPrenotazione)); } }
        public string DescrizionePrenotazione { get { return descrizioneprenotazione; }set { descrizioneprenotazione = value; OnPropertyChanged(nameof(DescrizionePrenotazione)); } }
        /// <summary>
        /// The notified name keeps the lowercase prefix, "swGruppoEffettivo", so a listener that
        /// compares names must use that exact casing.
        /// </summary>
        public bool swGruppoEffettivo { get { return swgruppoeffettivo; }set { swgruppoeffettivo = value; OnPropertyChanged(nameof(swGruppoEffettivo)); } }
        public string NomeOspite { get { return nomeospite; }set { nomeospite = value; OnPropertyChanged(nameof(NomeOspite)); } }
        public string NomeAgenzia { get { return nomeagenzia; }set { nomeagenzia = value; OnPropertyChanged(nameof(NomeAgenzia)); } }
        /// <summary>
        /// Nullable, so a recipient may have no IdClifor at all; readers must handle null rather
        /// than assume a number.
        /// </summary>
        public Int32? IdClifor { get { return idclifor; }set { idclifor = value; OnPropertyChanged(nameof(IdClifor)); } }
        public string Codice { get { return codice; }set { codice= value; OnPropertyChanged(nameof(Codice)); } }
        public string Camera { get { return camera; }set { camera = value; OnPropertyChanged(nameof(Camera)); } }
        public string Descrizione { get { return descrizione; }set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        public string Arrangiamento { get { return arrangiamento; }set { arrangiamento = value; OnPropertyChanged(nameof(Arrangiamento)); } }
        public Int32 IdStruttura { get { return idstruttura; }set { idstruttura = value; OnPropertyChanged(nameof(IdStruttura)); } }
        public bool swContiSeparati { get { return swcontiseparati; }set { swcontiseparati = value; OnPropertyChanged(nameof(swContiSeparati)); } }
        /// <summary>
        /// Replacing the collection raises the notice for ListaAddebiti. Adding or removing items
        /// in place raises only the collection's own CollectionChanged event, not this property's
        /// notice.
        /// </summary>
        public ObservableCollection<Addebiti> ListaAddebiti { get { return listaaddebiti; }set { listaaddebiti = value; OnPropertyChanged(nameof(ListaAddebiti)); } }
        /// <summary>
        /// Each nullable amount keeps null apart from 0, so "not set" and "zero" stay distinct.
        /// Summing two of them with + yields null if either one is null.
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
        public decimal? Totale { get { return totale; }set { totale = value; OnPropertyChanged(nameof(Totale)); } }
        /// <summary>
        /// An auto-property with no backing field and no OnPropertyChanged call, so a bound view is
        /// not told when it changes. Being a non-nullable DateTime, it starts at DateTime.MinValue
        /// until someone assigns it.
        /// </summary>
        public DateTime DataPrenotazione { get; set; }
    }
}
