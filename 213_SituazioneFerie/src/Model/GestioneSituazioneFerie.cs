/*
 * Holds the state behind the holiday and leave print page, using four classes.
 * GestioneSituazioneFerie keeps the user's print choices. Aziendeattivita is one activity of a
 * company. SituazioneFerie and SituazioneAttivita are the rows sent to the two reports. The first
 * three store each value in a private field and call OnPropertyChanged with the property's name.
 * The view model creates one GestioneSituazioneFerie, fills its defaults, and reads it again each
 * time a print starts.
 */
using System;
using Libreria;
using Libreria.GestioneTabelle;

namespace SituazioneFerie.Model
{
    /// <summary>
    /// Print settings shared by the view and the view model. The view model's constructor sets the
    /// month fields to the current month and year, sets swAncheRapportiChiusi to false, and selects
    /// the alphabetical print order.
    /// </summary>
    public class GestioneSituazioneFerie : ZENRELORModel
    {
        public GestioneSituazioneFerie()
        { }

        /// <summary>
        /// Written by the view model's AziendaCorrente setter only when the selected company
        /// differs from this one. Both report headers read its RagionprineVane.
        /// </summary>
        GestioneAnagrafica.Model.Aziende azienda;
        int mesecorrente;
        int annocorrente;
        /// <summary>
        /// Before either print runs, a value below 0 or above 12 is replaced with 12. For example,
        /// 13 becomes 12, while 0 and 5 are kept.
        /// </summary>
        int almesedi;
        bool swancherapportichiusi;
        /// <summary>
        /// One of the two Tabelle entries the view model builds: code "A" (Alfabetica) or code "P"
        /// (Progressivo assunzione). It starts at "A".
        /// </summary>
        Tabelle ordinestampa;
        /// <summary>
        /// Chooses the print path. When false, the per-employee report runs; when true, the
        /// per-activity report runs. The control also uses it to show or hide the activity picker.
        /// </summary>
        bool swstampaattivita;
        /// <summary>
        /// Set to the first activity of the current company, or null when the company has none. Its
        /// Descrizione is placed in the activity report header.
        /// </summary>
        Aziendeattivita attivitacorrente;
        /// <summary>
        /// The two print buttons write true or false here immediately before starting a print.
        /// </summary>
        bool swstampaimpiegati;
        bool swtrasformazioneferie;

        /// <summary>
        /// Every notifying property below passes its own name to OnPropertyChanged as a literal
        /// string, so renaming a property also means updating that string.
        /// </summary>
        public GestioneAnagrafica.Model.Aziende Azienda
        {
            get { return azienda; }
            set
            {
                azienda = value;
                OnPropertyChanged("Azienda");
            }
        }
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }
        public int AlMeseDi
        {
            get { return almesedi; }
            set
            {
                almesedi = value;
                OnPropertyChanged("AlMeseDi");
            }
        }
        public bool swAncheRapportiChiusi
        {
            get { return swancherapportichiusi; }
            set
            {
                swancherapportichiusi = value;
                OnPropertyChanged("swAncheRapportiChiusi");
            }
        }
        public Tabelle OrdineStampa
        {
            get { return ordinestampa; }
            set
            {
                ordinestampa = value;
                OnPropertyChanged("OrdineStampa");
            }
        }

        public bool swStampaAttivita
        {
            get { return swstampaattivita; }
            set
            {
                swstampaattivita = value;
                OnPropertyChanged("swStampaAttivita");
            }
        }

        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        public bool swStampaImpiegati
        {
            get { return swstampaimpiegati; }
            set
            {
                swstampaimpiegati = value;
                OnPropertyChanged("swStampaImpiegati");
            }
        }

        public bool swTrasformazioneFerie
        {
            get { return swtrasformazioneferie; }
            set
            {
                swtrasformazioneferie = value;
                OnPropertyChanged("swTrasformazioneFerie");
            }
        }

    }

    /// <summary>
    /// One activity of a company. The view model gets the list from the provider's GetListaAttivita
    /// using the company Id and offers it as ListaAttivita.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        public Aziendeattivita()
        { }

        int id;
        short idaziende;
        byte codice;
        string descrizione;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public short IdAziende
        {
            get { return idaziende; }
            set
            {
                idaziende = value;
                OnPropertyChanged("IdAziende");
            }
        }
        public byte Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        /// <summary>
        /// The 50 given to LunghezzaMax is the limit attached to Descrizione. The setter itself
        /// stores any string unchanged.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
    }

    /// <summary>
    /// One row of the per-employee report. The provider's GetSituazioneFerie builds these, and the
    /// list is passed as data to SituazioneFerie.rdlc.
    /// </summary>
    public class SituazioneFerie : ZENRELORModel
    {
        public SituazioneFerie()
        { }

        int idrapportolavoro;
        string nome;
        /// <summary>
        /// Nullable, so a row can carry no number at all, which is different from zero.
        /// </summary>
        int? matricola;
        DateTime? dataassunzione;
        string tipo;
        string tipomaturazione;
        /// <summary>
        /// These six day counts are nullable decimals, so a missing figure stays null rather than
        /// becoming 0.
        /// </summary>
        decimal? residueap;
        decimal? maturate;
        decimal? godute;
        decimal? goduteap;
        decimal? totaleresiduo;
        decimal? totaleresiduoap;
        /// <summary>
        /// Unlike the day counts, these three amounts are plain decimals and read 0 until they are
        /// assigned.
        /// </summary>
        decimal retribuzioneoraria;
        decimal valoreresiduo;
        decimal valoreresiduoap;

        public int IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set
            {
                idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
            }
        }
        public string Nome
        {
            get { return nome; }
            set
            {
                nome = value;
                OnPropertyChanged("Nome");
            }
        }
        public int? Matricola
        {
            get { return matricola; }
            set
            {
                matricola = value;
                OnPropertyChanged("Matricola");
            }
        }
        public DateTime? DataAssunzione
        {
            get { return dataassunzione; }
            set
            {
                dataassunzione = value;
                OnPropertyChanged("DataAssunzione");
            }
        }
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        public string TipoMaturazione
        {
            get { return tipomaturazione; }
            set
            {
                tipomaturazione = value;
                OnPropertyChanged("TipoMaturazione");
            }
        }
        /// <summary>
        /// Plain auto-properties with no change notification, kept only as sort keys. The two
        /// numeric ones default to 0.
        /// </summary>
        public string NomeOrdinamento { get; set; }
        public int MatricolaOrdinamento { get; set; }
        public int IndiceOrdinamento { get; set; }
        public decimal? ResidueAP
        {
            get { return residueap; }
            set
            {
                residueap = value;
                OnPropertyChanged("ResidueAP");
            }
        }
        public decimal? Maturate
        {
            get { return maturate; }
            set
            {
                maturate = value;
                OnPropertyChanged("Maturate");
            }
        }
        public decimal? Godute
        {
            get { return godute; }
            set
            {
                godute = value;
                OnPropertyChanged("Godute");
            }
        }
        public decimal? GoduteAP
        {
            get { return goduteap; }
            set
            {
                goduteap = value;
                OnPropertyChanged("GoduteAP");
            }
        }
        public decimal? TotaleResiduo
        {
            get { return totaleresiduo; }
            set
            {
                totaleresiduo = value;
                OnPropertyChanged("TotaleResiduo");
            }
        }
        public decimal? TotaleResiduoAP
        {
            get { return totaleresiduoap; }
            set
            {
                totaleresiduoap = value;
                OnPropertyChanged("TotaleResiduoAP");
            }
        }
        public decimal RetribuzioneOraria
        {
            get { return retribuzioneoraria; }
            set
            {
                retribuzioneoraria = value;
                OnPropertyChanged("RetribuzioneOraria");
            }
        }
        public decimal ValoreResiduo
        {
            get { return valoreresiduo; }
            set
            {
                valoreresiduo = value;
                OnPropertyChanged("ValoreResiduo");
            }
        }
        public decimal ValoreResiduoAP
        {
            get { return valoreresiduoap; }
            set
            {
                valoreresiduoap = value;
                OnPropertyChanged("ValoreResiduoAP");
            }
        }


        /// <summary>
        /// Auto-property with no notification. It is 0 until assigned.
        /// </summary>
        public decimal DivisoreOre { get; set; }


    }

    /// <summary>
    /// A row of the activity report. It is not a ZENRELORModel and raises no change notifications,
    /// so bridator values are meant to be set once.
    /// </summary>
    public class SituazioneAttivita
    {
        public SituazioneAttivita()
        { }

        /// <summary>
        /// Filled by the provider's GetSituazioneAttivita and used as data for
        /// SituazioneAttivita.rdlc. That report opens only when at least one row exists.
        /// </summary>
        public int IdRapporto { get; set; }
        public int Matricola { get; set; }
        public string Dipendente { get; set; }
        public string Livello { get; set; }
        /// <summary>
        /// Both remainders are non-nullable, so a missing value reads as 0.
        /// </summary>
        public decimal ResiduoFerie { get; set; }
        public decimal ResiduoPermessi { get; set; }

    }
}
