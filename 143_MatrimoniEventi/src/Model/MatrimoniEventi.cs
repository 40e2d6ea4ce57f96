/*
 * Holds one wedding or event record for binding: each setter stores its value and raises a
 * property-changed notification named after the property. Six setters also raise
 * OnCambioParametriAddebiti before that notification: head count, child count, both prices, the
 * discount and the channel. Each passes the kind of change and the previous value, so a subscriber
 * reacts while the new value is already stored. Charges, payments, menus and notes hang off the
 * event as replaceable observable collections.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;
using Main;

namespace MatrimoniEventi.Model
{
    public class MatrimoniEventi : ZENRELORModel
    {
        /// <summary>
        /// The handler gets the kind of change plus the old value in one of two slots: count-like
        /// changes (guests, children, channel) fill oldnumero and leave oldvalore null, while money
        /// changes (prices, discount) do the opposite.
        /// </summary>
        public delegate void CambioParametriAddebiti(TipoVariazioneAddebito tipoVariazioneAddebito, int? oldnumero, decimal? oldvalore);
        /// <summary>
        /// Starting with an empty lambda lets the setters invoke the event with no null check even
        /// when nobody has subscribed; subscribers add to this default handler rather than replace
        /// it.
        /// </summary>
        public event CambioParametriAddebiti OnCambioParametriAddebiti = (e, o, s) => { };
        private int id;
        private int idstruttura;
        private int? idsala;
        private string descrizione;
        private DateTime dataevento;
        private TimeSpan oraevento;
        private int? idcommittente1;
        private int? idcommittente2;
        private bool? swlocationesclusiva;
        private bool? swallestimentofloreale;
        private bool? swintrattenimentomusicale;
        private DateTime? dataconfermacoperti;
        /// <summary>
        /// Despite its name, this is stored as a nullable integer, not a date.
        /// </summary>
        private int? datainvioacconto;
        private string notacontatto;
        private string stato;
        private string tipoevento;
        private string descrizioneevento;
        private int? numeroospiti;
        private bool? swritocivile;
        private int? numerobambini;
        private decimal? prezzoadulti;
        private decimal? prezzobambini;
        private string motivodisdetta;
        private string numerocontratto;
        private int? ideventoorigine;
        private string tipoorario;
        private decimal? sconto;
        private int? idcanale;
        private string struttura;
        private string referente1;
        private string referente2;
        private ObservableCollection<Matrimoniaddebiti> addebiti;
        private ObservableCollection<MatrimoniAcconti> acconti;
        private ObservableCollection<MenuEvento> listamenuevento;
        private ObservableCollection<MatrimoniAnnotazioni> listaannotazioni;
        private string descrizioneutente;
        private string utentecreazione;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }

        }

        /// <summary>
        /// Non-nullable, so an unset structure reads as 0, whereas IdSala below can be null for an
        /// event with no room.
        /// </summary>
        public int IdStruttura
        {
            get
            {
                return idstruttura;

            }
            set
            {
                idstruttura = value;
                OnPropertyChanged("IdStruttura");
            }
        }

        public int? IdSala
        {
            get
            {
                return idsala;
            }
            set
            {
                idsala = value;
                OnPropertyChanged("IdSala");
            }
        }

        [LunghezzaMax(100)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public DateTime DataEvento
        {
            get
            {
                return dataevento;
            }
            set
            {
                dataevento = value;
                OnPropertyChanged("DataEvento");
            }
        }

        /// <summary>
        /// Kept apart from DataEvento; nothing in this class combines the two into one timestamp.
        /// </summary>
        public TimeSpan OraEvento
        {
            get
            {
                return oraevento;
            }
            set
            {
                oraevento = value;
                OnPropertyChanged("OraEvento");
            }
        }

        public int? IdCommittente1
        {
            get
            { return idcommittente1; }
            set
            {
                idcommittente1 = value;
                OnPropertyChanged("IdCommittente1");
            }

        }

        public int? IdCommittente2
        {
            get
            { return idcommittente2; }
            set
            {
                idcommittente2 = value;
                OnPropertyChanged("IdCommittente2");
            }
        }

        /// <summary>
        /// Nullable flags: null stays distinct from false, so an unanswered option is not read as a
        /// refusal.
        /// </summary>
        public bool? swLocationEsclusiva
        {
            get
            {
                return swlocationesclusiva;
            }
            set
            {
                swlocationesclusiva = value;
                OnPropertyChanged("swLocationEsclusiva");
            }
        }

        public bool? swAllestimentoFloreale
        {
            get
            {
                return swallestimentofloreale;
            }
            set
            {
                swallestimentofloreale = value;
                OnPropertyChanged("swAllestimentoFloreale");
            }
        }


        public bool? swIntrattenimentoMusicale
        {
            get
            {
                return swintrattenimentomusicale;
            }
            set
            {
                swintrattenimentomusicale = value;
                OnPropertyChanged("swIntrattenimentoMusicale");
            }
        }
        public DateTime? DataConfermaCoperti
        {
            get
            {
                return dataconfermacoperti;
            }
            set
            {
                dataconfermacoperti = value;
                OnPropertyChanged("DataConfermaCoperti");
            }
        }

        public int? DataInvioAcconto
        {
            get
            {
                return datainvioacconto;
            }
            set
            {
                datainvioacconto = value;
                OnPropertyChanged("DataInvioAcconto");
            }
        }

        public string NotaContatto
        {
            get
            {
                return notacontatto;
            }
            set
            {
                notacontatto = value;
                OnPropertyChanged("NotaContatto");
            }
        }

        public string Stato
        {
            get
            {
                return stato;
            }
            set
            {
                stato = value;
                OnPropertyChanged("Stato");
            }
        }

        public string TipoEvento
        {
            get
            {
                return tipoevento;
            }
            set
            {
                tipoevento = value;
                OnPropertyChanged("TipoEvento");
            }
        }
        public string DescrizioneEvento
        {
            get
            {
                return descrizioneevento;
            }
            set
            {
                descrizioneevento = value;
                OnPropertyChanged("DescrizioneEvento");
            }
        }

        /// <summary>
        /// Only this setter, NumeroBambini, PrezzoAdulti, PrezzoBambini, Sconto and IdCanale feed
        /// OnCambioParametriAddebiti; every other setter raises PropertyChanged alone.
        /// </summary>
        public int? NumeroOspiti
        {
            get
            {
                return numeroospiti;
            }
            set
            {
                // The old value is captured before overwriting so the event can report it.
                // Nullable comparison counts null→80 and 80→null as changes, while 80→80 raises
                // nothing.
                int? oldvalue = numeroospiti;
                numeroospiti = value;
                if (oldvalue != numeroospiti)
                    OnCambioParametriAddebiti(TipoVariazioneAddebito.NumeroAdulti, oldvalue, null);
                // The property notification comes after the billing event, so event subscribers
                // run first.
                OnPropertyChanged("NumeroOspiti");
            }
        }
        public bool? swRitoCivile
        {
            get
            {
                return swritocivile;
            }
            set
            {
                swritocivile = value;
                OnPropertyChanged("swRitoCivile");
            }
        }

        public int? NumeroBambini
        {
            get
            {
                return numerobambini;
            }
            set
            {
                // Same pattern as NumeroOspiti, tagged with the NummeroBambini kind as declared;
                // going from 2 to 3 raises it with oldnumero 2.
                int? oldvalue = numerobambini;
                numerobambini = value;
                if (oldvalue != numerobambini)
                    OnCambioParametriAddebiti(TipoVariazioneAddebito.NummeroBambini, oldvalue, null);
                OnPropertyChanged("NumeroBambini");
            }
        }
        public decimal? PrezzoAdulti
        {
            get
            {
                return prezzoadulti;
            }
            set
            {
                // Money changes use the decimal slot: going from 55.00 to 60.00 raises
                // PrezzoAdulti with oldnumero null and oldvalore 55.00.
                decimal? oldvalue = prezzoadulti;
                prezzoadulti = value;
                if (prezzoadulti != oldvalue)
                    OnCambioParametriAddebiti(TipoVariazioneAddebito.PrezzoAdulti, null, oldvalue);
                OnPropertyChanged("PrezzoAdulti");
            }
        }

        public decimal? PrezzoBambini
        {
            get
            {
                return prezzobambini;
            }
            set
            {
                // Raised with the NummeroBambini kind, the same kind a child-count change uses,
                // but here the old price arrives in oldvalore and oldnumero is null.
                decimal? oldvalue = prezzobambini;
                prezzobambini = value;
                if (prezzobambini != oldvalue)
                    OnCambioParametriAddebiti(TipoVariazioneAddebito.NummeroBambini, null,oldvalue );
                OnPropertyChanged("PrezzoBambini");
            }
        }

        public string MotivoDisdetta
        {
            get
            {
                return motivodisdetta;
            }
            set
            {
                motivodisdetta = value;
                OnPropertyChanged("MotivoDisdetta");
            }
        }

        public string NumeroContratto
        {

            get
            {
                return numerocontratto;
            }
            set
            {
                numerocontratto = value;
                OnPropertyChanged("NumeroContratto");
            }
        }
        /// <summary>
        /// When not null, this event was copied from another one, and checkdatirinvio offers to
        /// bring bridator data over.
        /// </summary>
        public int? IdEventoOrigine
        {
            get
            {
                return ideventoorigine;
            }
            set
            {
                ideventoorigine = value;
                OnPropertyChanged("IdEventoOrigine");
            }
        }

        public string TipoOrario
        {
            get
            {
                return tipoorario;
            }
            set
            {
                tipoorario = value;
                OnPropertyChanged("TipoOrario");
            }
        }

        public decimal? Sconto
        {
            get
            {
                return sconto;
            }
            set
            {
                // A discount going from null to 10 counts as a change and reports oldvalore null.
                decimal? oldvalue=sconto;
                sconto = value;
                if (sconto != oldvalue)
                    OnCambioParametriAddebiti(TipoVariazioneAddebito.Sconto, null,oldvalue);
                OnPropertyChanged("Sconto");
            }
        }

        public int? IdCanale
        {
            get
            {
                return idcanale;
            }
            set
            {
                // Unlike the other tracked setters, a first assignment from null raises nothing:
                // null→3 stays silent, while 3→5 raises Canale with oldnumero 3. Only a move away
                // from an existing channel is reported.
                int? oldvalue=idcanale;
                idcanale = value;
                if(oldvalue !=null && oldvalue != idcanale)
                    OnCambioParametriAddebiti(TipoVariazioneAddebito.Canale,oldvalue, null);
                OnPropertyChanged("IdCanale");
            }
        }

        public string Struttura
        {
            get
            {
                return struttura;
            }
            // Text kept alongside IdStruttura; setting either one does not update the other.
            set
            {
                struttura = value;
                OnPropertyChanged("Struttura");
            }
        }
        public string Referente1
        {
            get
            {
                return referente1;
            }
            set
            {
                referente1 = value;
                OnPropertyChanged("Referente1");
            }
        }
        public string Referente2
        {
            get
            {
                return referente2;
            }
            set
            {
                referente2 = value;
                OnPropertyChanged("Referente2");
            }
        }



        public ObservableCollection<Matrimoniaddebiti> Addebiti
        {
            get
            {
                return addebiti;
            }
            set
            {
                // Replacing the collection raises Addebiti; items added or removed inside it are
                // reported by the collection's own CollectionChanged, not by this class. It can be
                // null until assigned, and checkdatirinvio reads Count on it.
                addebiti = value;
                OnPropertyChanged("Addebiti");
            }
        }

        public ObservableCollection<MatrimoniAcconti> Acconti
        {
            get
            {
                return acconti;
            }
            set
            {
                acconti = value;
                OnPropertyChanged("Acconti");
            }
        }

        public ObservableCollection<MenuEvento> ListaMenuEvento
        {
            get
            {
                return listamenuevento;
            }
            set
            {
                listamenuevento = value;
                OnPropertyChanged("ListaMenuEvento");
            }
        }

        public ObservableCollection<MatrimoniAnnotazioni> ListaAnnotazioni
        {
            get
            {
                return listaannotazioni;
            }
            set
            {
                // checkdatirinvio tolerates this list being null, unlike Addebiti and Acconti.
                listaannotazioni = value;
                OnPropertyChanged("ListaAnnotazioni");
            }
        }

        public string DescrizioneUtente
        {
            get { return descrizioneutente; }
            set
            {
                descrizioneutente = value;
                OnPropertyChanged("DescrizioneUtente");
            }
        }

        public string UtenteCreazione
        {
            get
            {
                return utentecreazione;
            }
            set
            {
                utentecreazione = value;
                OnPropertyChanged("UtenteCreazione");
            }
        }
    }

}
