/*
 * Drives the wedding tableau page: it keeps the selected structure, hall, year and month, and asks
 * subscribers of DisegnaTableauEvent to redraw. The constructor loads structures and event types
 * from the provider and seeds the period before any handler can be attached. After that, changing
 * AnnoCorrente or MeseCorrente, or changing SalaCorrente while swlista is false, fires the redraw.
 * The month-navigation methods only set those properties. Deletions ask for Yes/No confirmation,
 * call the provider and end with Refresh. Edits and new contacts open or focus other pages through
 * MainWindow.
 */
using LibreriaHotel.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace TableauMatrimoni.VVModel
{
    public class TableauMatrimoniVVM : Libreria.ZENRELORModel
    {
        public bool? swcollapsed;
        /// <summary>
        /// Stack of page controls handed to Libreria.InfoPage.CambiaPage when the tableau page is
        /// shown.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;
        private Model.StrutturaRicettiva? strutturacorrente;

        /// <summary>
        /// Changing the structure raises only the property notification, never DisegnaTableauEvent.
        /// A redraw after switching structure needs another trigger, such as Refresh.
        /// </summary>
        public Model.StrutturaRicettiva? StrutturaCorrente
        {
            get => strutturacorrente;
            set
            {
                var old = strutturacorrente;
                strutturacorrente = value;
                OnPropertyChanged(nameof(StrutturaCorrente));
            }
        }

        public delegate void DisegnaTableau();
        /// <summary>
        /// Initialised with an empty delegate, so invoking it is never a null call even when no
        /// view has subscribed. This matters in the constructor, which sets the year and month
        /// before anyone can subscribe.
        /// </summary>
        public event DisegnaTableau DisegnaTableauEvent = delegate () { };

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle>? tipieventi;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle>? TipiEventi
        {
            get => tipieventi;
            set
            {
                tipieventi = value;
                OnPropertyChanged(nameof(TipiEventi));
            }
        }

        private List<Model.StrutturaRicettiva>? listastrutture;

        public List<Model.StrutturaRicettiva>? ListaStrutture
        {
            get => listastrutture;
            set
            {
                listastrutture = value;
                OnPropertyChanged(nameof(ListaStrutture));
            }
        }

        /// <summary>
        /// Gates SalaCorrente's redraw. While true, selecting a hall updates the property without
        /// redrawing. TableauMatrimoni() resets it to false.
        /// </summary>
        public bool swlista = false;
        private List<Model.Prenotazione>? prenotazionifiltrate;

        public List<Model.Prenotazione>? PrenotazioniFiltrate
        {
            get => prenotazionifiltrate;
            set
            {
                prenotazionifiltrate = value;
                OnPropertyChanged(nameof(PrenotazioniFiltrate));
            }
        }

        private Model.Risorsa? salacorrente;

        /// <summary>
        /// Redraws only when the new value is a different reference and swlista is false. The
        /// redraw runs before OnPropertyChanged, so handlers see the new hall before bound views
        /// are told.
        /// </summary>
        public Model.Risorsa? SalaCorrente
        {
            get => salacorrente;
            set
            {
                var old = salacorrente;
                salacorrente = value;
                if (old != salacorrente) if (!swlista) DisegnaTableauEvent();
                OnPropertyChanged(nameof(SalaCorrente));
            }
        }

        private List<Model.Risorsa>? listasale;

        public List<Model.Risorsa>? ListaSale
        {
            get => listasale;
            set
            {
                listasale = value;
                OnPropertyChanged(nameof(ListaSale));
            }
        }

        private int mesecorrente;

        /// <summary>
        /// The value is expected to stay in 1–12: MesePrecedente and MeseSuccessivo wrap at those
        /// bounds. Setting the same month again does not redraw.
        /// </summary>
        public int MeseCorrente
        {
            get => mesecorrente;
            set
            {
                var old = mesecorrente;
                mesecorrente = value;
                if (mesecorrente != old) DisegnaTableauEvent();
                OnPropertyChanged(nameof(MeseCorrente));
            }
        }

        public Obvitix obvitix = LibreriaHotel.VarieHotel.GetObviTix();

        private ObservableCollection<Model.Prenotazione>? eventi;

        public ObservableCollection<Model.Prenotazione>? Eventi
        {
            get => eventi;
            set
            {
                eventi = value;
                OnPropertyChanged(nameof(Eventi));
            }
        }

        private int annocorrente;

        public int AnnoCorrente
        {
            get => annocorrente;
            set
            {
                var old = annocorrente;
                annocorrente = value;
                if (annocorrente != old) DisegnaTableauEvent();
                OnPropertyChanged(nameof(AnnoCorrente));
            }
        }

        private double altezzauc;

        public double AltezzaUC
        {
            get => altezzauc;
            set
            {
                altezzauc = value;
                OnPropertyChanged(nameof(AltezzaUC));
            }
        }

        private double larghezzauc;

        public double LarghezzaUC
        {
            get => larghezzauc;
            set
            {
                larghezzauc = value;
                OnPropertyChanged(nameof(LarghezzaUC));
            }
        }

        private List<Model.Risorsa>? listacamere;

        public List<Model.Risorsa>? ListaCamere
        {
            get => listacamere;
            set
            {
                listacamere = value;
            }
        }

        private DateTime dalladatafiltro;

        /// <summary>
        /// The start date is non-nullable and defaults to DateTime.MinValue. The end date below is
        /// nullable, so it can be left open.
        /// </summary>
        public DateTime DallaDataFiltro
        {
            get => dalladatafiltro;
            set
            {
                dalladatafiltro = value;
                OnPropertyChanged(nameof(DallaDataFiltro));
            }
        }

        private DateTime? alladatafiltro;

        public DateTime? AllaDataFiltro
        {
            get => alladatafiltro;
            set
            {
                alladatafiltro = value;
                OnPropertyChanged(nameof(AllaDataFiltro));
            }
        }

        private DataAccess.TableauMatrimoniProvider provider;

        /// <summary>
        /// Picks the structure with the lowest Id as the initial one. First() throws if the
        /// provider returns an empty list. SetMeseCorrente fills anno and mese through ref. Both
        /// setters fire the redraw event, but no handler is attached yet.
        /// </summary>
        public TableauMatrimoniVVM(DataAccess.TableauMatrimoniProvider provider)
        {
            this.provider = provider;
            ListaStrutture = provider.GetListaStrutture();
            StrutturaCorrente = ListaStrutture.OrderBy(x => x.Id).First();
            TipiEventi = provider.GetTipiEventi();
            int anno = 0, mese = 0;
            provider.SetMeseCorrente(ref anno, ref mese);
            AnnoCorrente = anno;
            MeseCorrente = mese;
        }

        /// <summary>
        /// Example: from 1/2024, mese becomes 0, so the month is set to 12 and then the year to
        /// 2023. That is two redraws, and the first one sees month 12 with year still 2024.
        /// </summary>
        internal void MesePrecedente()
        {
            var mese = MeseCorrente - 1;
            var anno = AnnoCorrente;
            if (mese == 0)
            {
                MeseCorrente = 12;
                AnnoCorrente--;
            }
            else MeseCorrente = mese;
        }

        /// <summary>
        /// Mirror of MesePrecedente. From 12/2024, mese is 13, so the month becomes 1 and then the
        /// year 2025, again with two redraws in that order.
        /// </summary>
        internal void MeseSuccessivo()
        {
            var mese = MeseCorrente + 1;
            var anno = AnnoCorrente;
            if (mese > 12)
            {
                MeseCorrente = 1;
                AnnoCorrente++;
            }
            else MeseCorrente = mese;
        }

        internal void NuovoContatto(DateTime data)
        {
            var opentab = MainWindow.NuovaPagina("MatrimoniContatti", "NuovoContattoEsterno", new object[] { data }, false);
        }

        /// <summary>
        /// swEvento selects the record kind. False means a contact, looked up with GetContatto and
        /// deleted by id and date, so data must have a value for the message. True means an event,
        /// whose own DataEvento is shown. Nothing is deleted or redrawn unless the user answers
        /// Yes.
        /// </summary>
        internal void CancellaEvento(int id, DateTime? data, bool swEvento)
        {
            if (!swEvento)
            {
                var contatto = provider.GetContatto(id);
                var result = MessageBox.Show("Confermi la cancellazione dell'evento " + contatto.Descrizione +
                                             " nella struttura " + contatto.Struttura +
                                             " in data " + data.Value.ToString("dd/MM/yyyy"),
                        Libreria.InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.YesNo);
                if (result == MessageBoxResult.Yes)
                {
                    provider.CancellaContatto(id, data);
                    Refresh();
                }
            }
            else
            {
                var evento = provider.GetEvento(id);
                var result = MessageBox.Show("Confermi la cancellazione dell'evento " + evento.Descrizione +
                                             " nella struttura " + evento.Struttura +
                                             " in data " + evento.DataEvento.Value.ToString("dd/MM/yyyy"),
                        Libreria.InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.YesNo);
                if (result == MessageBoxResult.Yes)
                {
                    provider.CancellaEvento(id);
                    Refresh();
                }
            }
        }

        /// <summary>
        /// Looks for an open tab whose bound record id matches. The existing tab gets focus; a new
        /// page is opened only when none is found, so one record never gets two editor tabs.
        /// </summary>
        internal void ModificaEvento(int id, bool swEvento)
        {
            if (!swEvento)
            {
                var tabcontatto = MainWindow.GetTabitem("MatrimoniContatti", "ContattoCorrente.Id", id);
                if (tabcontatto == null) MainWindow.NuovaPagina("MatrimoniContatti", "EventoEsterno", new object[] { id }, false);
                else tabcontatto.Focus();
            }
            else
            {
                var tabevento = MainWindow.GetTabitem("MatrimoniEventi", "EventoCorrente.Id", id);
                if (tabevento == null) MainWindow.NuovaPagina("MatrimoniEventi", "EventoEsterno", new object[] { id }, false);
                else tabevento.Focus();
            }
        }

        /// <summary>
        /// Replaces the whole Eventi collection rather than editing it, so the view sees a single
        /// notification for the new range.
        /// </summary>
        internal void CaricaEventi(DateTime datainizio, DateTime datafine)
        {
            Eventi = provider.GetEventi(datainizio, datafine);
        }

        internal void Esci()
        {
            Libreria.InfoGlobali.ChiudiPagina("TableauMatrimoni");
        }

        /// <summary>
        /// When no structure is selected, this starts from the lowest Id. It then prefers the
        /// global current structure, but only if that id is non-zero and present in the list. It
        /// clears swlista before showing the page and then draws once.
        /// </summary>
        internal void TableauMatrimoni()
        {
            if (StrutturaCorrente == null)
            {
                StrutturaCorrente = ListaStrutture.OrderBy(x => x.Id).First();
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(Libreria.InfoGlobali.IdStrutturaRicettivaCorrente)
                        && ListaStrutture.FirstOrDefault(x => x.Id == Libreria.InfoGlobali.IdStrutturaRicettivaCorrente) != null)
                    StrutturaCorrente = ListaStrutture.First(x => x.Id == Libreria.InfoGlobali.IdStrutturaRicettivaCorrente);
            }
            swlista = false;
            Libreria.InfoPage.CambiaPage<UCTableauMatrimoni>(ListaUC, this);
            var test2 = new MatrimoniStati.DataAccess.MatrimoniStatiProvider();
            DisegnaTableauEvent();
        }

        internal void Refresh()
        {
            DisegnaTableauEvent();
        }

        /// <summary>
        /// Resets to the provider's current period. If the view is already on that year and month,
        /// neither setter fires, so no redraw happens.
        /// </summary>
        internal void VaiMeseCorrente()
        {
            int anno = 0, mese = 0;
            provider.SetMeseCorrente(ref anno, ref mese);
            AnnoCorrente = anno;
            MeseCorrente = mese;
        }
    }
}
