/*
 * View-model behind the event tableau and event list pages, and the launcher of the planning page.
 * It keeps the selected structure, hall, year and month. Their setters raise DisegnaTableauEvent
 * on change so the view can redraw, while swlista stops structure and hall changes from redrawing
 * during list mode. Navigation swaps pages on ListaUC through InfoPage.CambiaPage, and all reads
 * go through the provider given to the constructor.
 */
using LibreriaHotel;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Microsoft.EntityFrameworkCore;
using TableauEventi.Properties;
using TableauEventi.Model;
using TableauEventi.DataAccess;
using static Libreria.InfoGlobali;
using LibreriaHotel.DataAccess;

namespace TableauEventi.VVModel
{
    public class TableauEventiVVM : ZENRELORModel
    {
        /// <summary>
        /// Never assigned in this class; whatever stack the owner stores here is the one each
        /// navigation method passes to CambiaPage.
        /// </summary>
        public Stack<UserControl> ListaUC;
        PlanningEventiVVM modelplanning;
        StrutturaRicettiva? strutturacorrente;
        List<StrutturaRicettiva>? listastrutture;
        List<Prenotazione>? prenotazionifiltrate;
        Risorsa? salacorrente;
        List<Risorsa> listasale;
        int mesecorrente;
        List<Prenotazione>? prenotazioni;
        int annocorrente;
        double altezzauc;
        double larghezzauc;
        List<Risorsa> listacamere;
        DateTime dalladatafiltro;
        DateTime? alladatafiltro;
        string? descrizionefiltro;
        TableauEventiProvider provider;

        /// <summary>
        /// Changing property reloads bridator halls and selects the first one, writing the field
        /// directly so SalaCorrente's setter does not redraw a second time; the single redraw below
        /// is skipped while the event list is shown.
        /// </summary>
        public StrutturaRicettiva? StrutturaCorrente { get => strutturacorrente; set { var oldvalue = strutturacorrente; strutturacorrente = value; if (strutturacorrente != oldvalue && strutturacorrente != null) { ListaSale = provider.GetSale(StrutturaCorrente!.Id); salacorrente = ListaSale.FirstOrDefault(); if (!swlista) DisegnaTableauEvent(); } OnPropertyChanged("StrutturaCorrente"); } }
        public List<StrutturaRicettiva>? ListaStrutture { get => listastrutture; set { listastrutture = value; OnPropertyChanged("ListaStrutture"); } }

        /// <summary>
        /// Builds a fresh PlanningEventiVVM on every call and copies the current lists, selection
        /// and working date into it. It also subscribes to the model's return event, so leaving the
        /// planning comes back through TableauEventi.
        /// </summary>
        internal void VistaPlanning()
        {
           modelplanning = new PlanningEventiVVM(provider);

            modelplanning.ListaStrutture = ListaStrutture;
            modelplanning.StrutturaCorrente = StrutturaCorrente;
            modelplanning.ListaSale = ListaSale;

            modelplanning.OnTornaTableau += Modelplanning_OnTornaTableau;
            modelplanning.DataLavoro = provider.obvitix.DataLavoro;
            InfoPage.CambiaPage<UCPlanning>(ListaUC, modelplanning);
        }

        private void Modelplanning_OnTornaTableau()
        {
            TableauEventi();
        }

        public List<Prenotazione>? PrenotazioniFiltrate { get => prenotazionifiltrate; set { prenotazionifiltrate = value; OnPropertyChanged("PrenotazioniFiltrate"); } }
        /// <summary>
        /// Risorsa has no equality override, so the comparison is by reference: picking a freshly
        /// loaded object for the same hall still counts as a change and triggers a redraw.
        /// </summary>
        public Risorsa? SalaCorrente { get => salacorrente; set { var oldvalue = salacorrente; salacorrente = value; if (oldvalue != salacorrente && !swlista) DisegnaTableauEvent(); OnPropertyChanged("SalaCorrente"); } }
        public List<Risorsa> ListaSale { get => listasale; set { listasale = value; OnPropertyChanged("ListaSale"); } }
        /// <summary>
        /// Unlike the structure and hall setters, the month and year setters ignore swlista and
        /// redraw on any change.
        /// </summary>
        public int MeseCorrente { get => mesecorrente; set { var oldvalue = mesecorrente; mesecorrente = value; if (!(mesecorrente == oldvalue)) DisegnaTableauEvent(); OnPropertyChanged("MeseCorrente"); } }
        public List<Prenotazione>? Prenotazioni { get => prenotazioni; set { prenotazioni = value; OnPropertyChanged("Prenotazioni"); } }
        public int AnnoCorrente { get => annocorrente; set { var oldvalue = annocorrente; annocorrente = value; if (!(annocorrente == oldvalue)) DisegnaTableauEvent(); OnPropertyChanged("AnnoCorrente"); } }
        public double AltezzaUC { get => altezzauc; set { altezzauc = value; OnPropertyChanged("AltezzaUC"); } }
        public double LarghezzaUC { get => larghezzauc; set { larghezzauc = value; OnPropertyChanged("LarghezzaUC"); } }
        public List<Risorsa> ListaCamere { get => listacamere; set { listacamere = value; } }
        public DateTime DallaDataFiltro { get => dalladatafiltro; set { dalladatafiltro = value; OnPropertyChanged("DallaDataFiltro"); } }
        public DateTime? AllaDataFiltro { get => alladatafiltro; set { alladatafiltro = value; OnPropertyChanged("AllaDataFiltro"); } }
        public string? DescrizioneFiltro { get => descrizionefiltro; set { descrizionefiltro = value; OnPropertyChanged("DescrizioneFiltro"); } }
        public delegate void DisegnaTableau();
        /// <summary>
        /// Starting with an empty delegate lets the setters raise the event before any view has
        /// subscribed, as happens throughout the constructor.
        /// </summary>
        public event DisegnaTableau DisegnaTableauEvent = delegate { };
        public bool swlista = false;
        public TableauEventiVVM(TableauEventiProvider provider)
        {

            this.provider = provider;

            ListaStrutture = provider.GetListaStrutture();

            // First throws if the provider returns no structures. The setter then loads halls and
            // picks one, but only the empty delegate is attached at this point, so its redraw does
            // nothing.
            StrutturaCorrente = ListaStrutture.OrderBy(x => x.Id).First();

            if (!IdStrutturaRicettivaCorrente.IsNullOrZero() && ListaStrutture.FirstOrDefault(x => x.Id == IdStrutturaRicettivaCorrente) != null)
                StrutturaCorrente = ListaStrutture.First(x => x.Id == IdStrutturaRicettivaCorrente);

            ListaSale = provider.GetSale(StrutturaCorrente!.Id);
            // The message and page close do not stop the constructor; SalaCorrente then becomes
            // null through FirstOrDefault.
            if (ListaSale.Count == 0)
            {
                MessageBox.Show("Nessuna sala disponibile");
                ChiudiPagina("TableauEventi");
            }
            // Re-selects the hall with the lowest Id, since the structure setter took the first
            // hall in query order.
            SalaCorrente = ListaSale.OrderBy(x => x.Id).FirstOrDefault();

            int anno = 0;
            int mese = 0;
            provider.SetMeseCorrente(ref anno, ref mese);
            AnnoCorrente = anno;
            MeseCorrente = mese;



        }

        internal void MesePrecedente()
        {

            int mese = MeseCorrente - 1;
            // Example: month 1 of year N gives 0, so MeseCorrente becomes 12 and then AnnoCorrente
            // becomes N−1. Because the month is set first, a redraw for month 12 of year N runs
            // before the year changes.
            if (mese == 0) { MeseCorrente = 12; AnnoCorrente--; } else MeseCorrente = mese;
        }

        internal void MeseSuccessivo()
        {
            int mese = MeseCorrente + 1;
            if (mese > 12) { MeseCorrente = 1; AnnoCorrente++; } else MeseCorrente = mese;
        }

        internal void CaricaCamere(DateTime datainizio, DateTime datafine)
        {
            Prenotazioni = provider.GetPrenotazioni(SalaCorrente!.Id, datainizio, datafine);
        }

        internal void Esci()
        {
            InfoGlobali.ChiudiPagina("TableauEventi");
        }

        /// <summary>
        /// ListaEventi clears structure and hall before calling this, so on that path both
        /// arguments are null; the ! operators perform no check at run time.
        /// </summary>
        internal void FiltraEventi()
        {
            PrenotazioniFiltrate = provider.GetPrenotazioni(StrutturaCorrente!, SalaCorrente!, DallaDataFiltro, AllaDataFiltro, DescrizioneFiltro);
        }

        internal void TableauEventi()
        {
            // A null structure means the list page was shown. The default choice is rebuilt while
            // swlista is still true, so those setters skip their redraws and the single redraw
            // after the page switch draws the result.
            if (StrutturaCorrente == null)
            {
                StrutturaCorrente = ListaStrutture.OrderBy(x => x.Id).First();

                if (!IdStrutturaRicettivaCorrente.IsNullOrZero() && ListaStrutture.FirstOrDefault(x => x.Id == IdStrutturaRicettivaCorrente) != null)
                    StrutturaCorrente = ListaStrutture.First(x => x.Id == IdStrutturaRicettivaCorrente);

                ListaSale = provider.GetSale(StrutturaCorrente!.Id);
                SalaCorrente = ListaSale.OrderBy(x => x.Id).FirstOrDefault();

            }
            swlista = false;
            InfoPage.CambiaPage<UCTableauEventi>(ListaUC, this);
            DisegnaTableauEvent();
        }

        internal void Refresh()
        {
            DisegnaTableauEvent();
        }

        internal void VaiMeseCorrente()
        {
            int anno = 0;
            int mese = 0;
            provider.SetMeseCorrente(ref anno, ref mese);
            AnnoCorrente = anno;
            MeseCorrente = mese;
        }

        internal void ListaEventi()
        {
            // Set before clearing the selection so the two null assignments below do not redraw; a
            // null structure also skips hall loading in its setter.
            swlista = true;
            StrutturaCorrente = null;
            SalaCorrente = null;
            // The filter starts at the working date with no end date, while DescrizioneFiltro
            // keeps its previous value.
            DallaDataFiltro = provider.obvitix.DataLavoro;
            AllaDataFiltro = null;
            InfoPage.CambiaPage<UCListaEventi>(ListaUC, this);
            FiltraEventi();
        }
    }
}
