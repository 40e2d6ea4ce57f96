/*
 * View model for the CIG report page. It holds the month, year, company and activity selection and
 * copies every change into a TabulatoCIG object, which it hands to the provider. On command it
 * opens the report window. The constructor creates TabulatoCIGCorrente first because the setters
 * of MeseCorrente, AnnoCorrente, AziendaCorrente and AttivitaCorrente write into it. Stampa picks
 * the per-site or general report from swCantiereDettaglio.
 */
using Controlli.Command;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using TabulatoCIG.Model;

namespace TabulatoCIG.VVModel
{
    public class TabulatoCIGVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// The property setters below dereference this object, so it must be non-null before any of
        /// them runs.
        /// </summary>
        private Model.TabulatoCIG tabulatocigcorrente;

        public DelegateCommand StampaTabulatoCIGCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }

        #region Proprieta
        public Model.TabulatoCIG TabulatoCIGCorrente
        {
            get
            { return tabulatocigcorrente; }
            set
            { tabulatocigcorrente = value; OnPropertyChanged("TabulatoCIGCorrente"); }
        }

        private int mesecorrente;
        /// <summary>
        /// The setter writes the value both to its own field and to the selection object, so the
        /// value the UI binds to and the value sent to the provider stay the same.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                TabulatoCIGCorrente.MeseCorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                TabulatoCIGCorrente.AnnoCorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        private ObservableCollection<Model.Azienda> listaaziende;
        public ObservableCollection<Model.Azienda> ListaAziende
        {
            get
            { return listaaziende; }
            set
            { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }

        private Model.Azienda aziendacorrente;
        public Model.Azienda AziendaCorrente
        {
            get
            { return aziendacorrente; }
            // Picking a company resets the activity to bridator first one, or to null when it has none;
            // clearing the company leaves the previous activity in place.
            set
            {
                aziendacorrente = value;
                TabulatoCIGCorrente.Azienda = value;
                // The null check guards the Attivita access. Companies from CaricaAziende always
                // carry a non-null, possibly empty Attivita list.
                if (aziendacorrente != null)
                    AttivitaCorrente = aziendacorrente.Attivita.FirstOrDefault();
                OnPropertyChanged("AziendaCorrente");
            }
        }

        private Libreria.GestioneTabelle.Tabelle attivitacorrente;
        public Libreria.GestioneTabelle.Tabelle AttivitaCorrente
        {
            get
            { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                TabulatoCIGCorrente.Attivita = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipi;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipi
        {
            get
            { return listatipi; }
            set
            { listatipi = value; OnPropertyChanged("ListaTipi"); }
        }

        private ObservableCollection<Model.TabulatoCIGStampa> listatabulatocigstampa;
        public ObservableCollection<Model.TabulatoCIGStampa> ListaTabulatoCIGStampa
        {
            get
            { return listatabulatocigstampa; }
            set
            { listatabulatocigstampa = value; OnPropertyChanged("ListaTabulatoCIGStampa"); }
        }
        #endregion
        private DataAccess.TabulatoCIGProvider provider;
        public TabulatoCIGVVM(DataAccess.TabulatoCIGProvider provider)
        {
            this.provider = provider;

            // Must come before the assignments below, whose setters write into this object.
            TabulatoCIGCorrente = new Model.TabulatoCIG();
            int mese = 0;
            int anno = 0;
            // Month and year come back as out values and are then assigned through the properties,
            // so the selection object receives them too.
            Libreria.InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);
            this.MeseCorrente = mese;
            this.AnnoCorrente = anno;

            this.ListaAziende = provider.CaricaAziende();
            // Selects the company whose Id equals the global current company id. If none matches,
            // FirstOrDefault gives null and the activity is left unset.
            this.AziendaCorrente = this.ListaAziende.Where(z => z.Id == Libreria.InfoGlobali.IdAziendaCorrente.Value).FirstOrDefault();

            // The can-execute delegate always returns true, so the command is always enabled;
            // Stampa does its own checks.
            StampaTabulatoCIGCommand = new DelegateCommand(o => this.Stampa(),
                         p => true);

            ChiudiCommand = new DelegateCommand(o => this.ChiudiPage(),
                         p => true);

            this.ListaTipi = Libreria.GestioneTabelle.GestoreTabelle.GetTabellaTampone(87);
        }

        private void Stampa()
        {
            // Both branches pass a single report parameter named "Intestazione" that carries the
            // header text.
            List<Main.ParametriReport> pl = new List<Main.ParametriReport>();
            Main.ParametriReport p = new Main.ParametriReport();

            if (TabulatoCIGCorrente.swCantiereDettaglio)
            {
                // The site report needs a company for both the query and the header; without one a
                // message is shown and nothing is loaded.
                if (TabulatoCIGCorrente.Azienda == null)
                {
                    System.Windows.MessageBox.Show("Selezionare l'azienda.", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return;
                }
                // The result stays local here, whereas the general branch stores its rows in
                // ListaTabulatoCIGStampa and raises a change notification.
                ObservableCollection<Model.TabulatoCIGCantiereStampa> listaCantiere = provider.CaricaDatiCantiereStampa(TabulatoCIGCorrente);

                p.Nome = "Intestazione";
                // The header joins the month name from DescrizioneMese, the year, and the company
                // description.
                p.Valore = "Tabulato CIG per cantiere del mese di " + Libreria.InfoGlobali.DescrizioneMese(TabulatoCIGCorrente.MeseCorrente) + " " + TabulatoCIGCorrente.AnnoCorrente.ToString() + " dell'azienda " + TabulatoCIGCorrente.Azienda.Descrizione;
                pl.Add(p);

                Main.ElsatixRepo f = new Main.ElsatixRepo("TabulatoCIG", listaCantiere, "TabulatoCIGCantiere.rdlc", pl);
                // ShowDialog blocks until the report window is closed.
                f.ShowDialog();
            }
            else
            {
                // Assigned through the property so bindings on ListaTabulatoCIGStampa see the new
                // rows.
                ListaTabulatoCIGStampa = provider.CaricaDatiStampa(TabulatoCIGCorrente);

                p.Nome = "Intestazione";
                p.Valore = "Tabulato CIG del mese di " + Libreria.InfoGlobali.DescrizioneMese(TabulatoCIGCorrente.MeseCorrente) + " " + TabulatoCIGCorrente.AnnoCorrente.ToString();
                pl.Add(p);

                Main.ElsatixRepo f = new Main.ElsatixRepo("TabulatoCIG", ListaTabulatoCIGStampa, "TabulatoCIG.rdlc", pl);
                f.ShowDialog();
            }
        }

        private void ChiudiPage()
        {
            // Closes the page by the key "TabulatoCIG", the same name passed to the report window.
            Libreria.InfoGlobali.ChiudiPagina("TabulatoCIG");
        }

    }
}
