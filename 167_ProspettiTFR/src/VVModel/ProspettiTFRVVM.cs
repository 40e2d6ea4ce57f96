/*
 * View model behind the TFR statements page. It holds the chosen period, company, activity and
 * print type. The constructor fixes the current month and year, loads the companies and sets two
 * print types, defaulting to the first. Setting AziendaCorrente reloads the activity list and
 * selects its first entry. Stampa turns the selection into a yyyymm period and asks the provider
 * for statements. It then shows either a message or a print dialog whose layout depends on the
 * type.
 */
using System;
using Controlli.Command;
using ProspettiTFR.Model;
using Libreria;
using System.Linq;
using System.Windows.Controls;
using Main;
using CalcoloCedolini.Model;
using Aziendeattivita = ProspettiTFR.Model.Aziendeattivita;
using CalcoloCedolini;
using ProspettiTFR.DataAccess;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Collections.ObjectModel;

namespace ProspettiTFR.VVModel
{
    public class ProspettiTFRVVM : ZENRELORModel
    {
        ProspettiTFRProvider provider = null;
        int mesecorrente;
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        int annocorrente;
        Aziende aziendacorrente;
        ObservableCollection<Aziende> laziende;
        Aziendeattivita attivitacorrente;
        ObservableCollection<Aziendeattivita> listaattivita;
        ObservableCollection<Tabelle> listatipistampa;
        Tabelle tipostampacorrente;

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
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                // Reloading activities here makes every company change reset the activity list and
                // select bridator first entry.
                CaricaAttivita();
                OnPropertyChanged("AziendaCorrente");
            }
        }
        public ObservableCollection<Aziende> LAziende
        {
            get { return laziende; }
            set
            {
                laziende = value;
                OnPropertyChanged("LAziende");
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
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }
        public ObservableCollection<Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set
            {
                listatipistampa = value;
                OnPropertyChanged("ListaTipiStampa");
            }
        }
        public Tabelle TipoStampaCorrente
        {
            get { return tipostampacorrente; }
            set
            {
                tipostampacorrente = value;
                OnPropertyChanged("TipoStampaCorrente");
            }
        }
        public ProspettiTFRVVM(ProspettiTFRProvider provider)
        {
            this.provider = provider;
            int mese;
            int anno;
            // Month and year come back as out parameters; the third argument is passed as given.
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);
            MeseCorrente = mese;
            AnnoCorrente = anno;
            LAziende = this.provider.GetAziende();
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            StampaCommand = new DelegateCommand(o => Stampa(), o => true);

            // The codes are the values the provider tests for. "L" selects dismissals, and "A"
            // falls into its other branch, advances.
            ListaTipiStampa = new ObservableCollection<Tabelle>();
            ListaTipiStampa.Add(new Tabelle { Codice = "L", Descrizione = "Licenziamento" });
            ListaTipiStampa.Add(new Tabelle { Codice = "A", Descrizione = "Anticipazioni" });
            // "L" (Licenziamento) becomes the default print type.
            TipoStampaCorrente = ListaTipiStampa.FirstOrDefault();
        }

        private void Stampa()
        {
            // Year 2024 and month 3 give 202403, which the provider splits back into year and
            // month.
            var meseanno = AnnoCorrente * 100 + MeseCorrente;
            // Assumes a company and a print type are selected. A null activity is sent as 0, which
            // means all activities.
            var prospetti = provider.CaricaProspettiTFR(AziendaCorrente.Id, AttivitaCorrente==null ? 0 : AttivitaCorrente.Id,meseanno,TipoStampaCorrente.Codice);
            // An empty result only shows an information message, and no print dialog opens.
            if (prospetti.Count() == 0)
                System.Windows.MessageBox.Show("Non esistono prospetti da stampare.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
            {
                ElsatixXPS elsatixXPS;
                // The layout follows the same code as the provider's filter: dismissal statement
                // for "L", advance statement otherwise.
                if(TipoStampaCorrente.Codice=="L")
                    elsatixXPS = new Main.ElsatixXPS(prospetti, new CalcoloCedolini.UCCalcoloCedoliniStampaProspettoTFR());
                else
                    elsatixXPS = new Main.ElsatixXPS(prospetti, new CalcoloCedolini.UCCalcoloCedoliniStampaAnticipoTFR());
                elsatixXPS.ShowDialog();
            }
        }
        void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("ProspettiTFR");
        }
        public void RicercaAziende()
        {
            var wndAziende = new GestioneAnagrafica.WPFRicercaAzienda();
            var az = wndAziende.ShowDialog();
            // A cancelled search returns null, which leaves the global company id and name
            // unchanged.
            if (az == null) return;
            // Stores the chosen company's id, as short, and its name in InfoGlobali.
            InfoGlobali.IdAziendaCorrente = (short)az.Id;
            InfoGlobali.AziendaCorrente = az.RagionprineVane;
        }
        public void CaricaAzienda(short idAzienda)
        {
            // An id that is not in LAziende gives null. The setter still runs, but CaricaAttivita
            // then returns early.
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
        }
        void CaricaAttivita()
        {
            // With no company, ListaAttivita and AttivitaCorrente keep their previous values.
            if (AziendaCorrente == null) return;
            ListaAttivita = provider.GetAttivita(AziendaCorrente.Id);
            // Selects the first activity, or null when the company has none. Stampa then treats
            // null as all activities.
            AttivitaCorrente = ListaAttivita.FirstOrDefault();
        }
    }

}
