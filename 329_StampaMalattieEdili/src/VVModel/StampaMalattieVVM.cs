/*
 * View-model for the illness-print screen. It loads the companies and preselects the current
 * company, month and year from InfoGlobali. It exposes one command to print and one to close the
 * page. Printing asks the provider for records matching the chosen company, year and month, then
 * shows either a message or the print dialog.
 */
using Controlli.Command;
using DocumentFormat.OpenXml.Bibliography;
using DocumentFormat.OpenXml.Wordprocessing;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Main;
using Microsoft.EntityFrameworkCore.ChangeTracking;
using StampaMalattieEdili.DataAccess;
using StampaMalattieEdili.Model;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace StampaMalattieEdili.VVModel
{
    public class StampaMalattieVVM : ZENRELORModel
    {
        private int mesecorrente;
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged();
            }
        }
        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged();
            }
        }
        public ObservableCollection<Aziende> ListaAziende { get; set; }

        private Aziende? aziendacorrente;
        public Aziende? AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged();
            }
        }
        public DelegateCommand? StampaCommand { get; private set; }
        public DelegateCommand? ChiudiMalattieCommand { get; private set; }

        private SampaMalattieEdiliProvider provider;
        public StampaMalattieVVM(SampaMalattieEdiliProvider provider)
        {
            this.provider = provider;

            ListaAziende = RicercaAziendaProvider.GetAziende();
            // First throws if no company in the list has the id InfoGlobali.IdAziendaCorrente, so
            // in that case construction fails instead of leaving AziendaCorrente null.
            AziendaCorrente = ListaAziende.First(x => x.Id == InfoGlobali.IdAziendaCorrente);
            MeseCorrente = InfoGlobali.MeseCorrente;
            AnnoCorrente = InfoGlobali.AnnoCorrente;

            // Both commands report that they can always execute. The close command passes the
            // fixed key "StampaMalattieEdili" to InfoGlobali.ChiudiPagina.
            StampaCommand = new DelegateCommand((o) => StampaMalattieEdili(), (o) => true);
            ChiudiMalattieCommand = new DelegateCommand((o) => InfoGlobali.ChiudiPagina("StampaMalattieEdili"), (o) => true);
        }
        private void StampaMalattieEdili()
        {
            // The arguments go in company, year, month order, which is the reverse of how
            // MeseCorrente and AnnoCorrente are declared above.
            var lista = provider.GetMalattie(AziendaCorrente, AnnoCorrente, MeseCorrente);

            // Count is read directly from lista, so GetMalattie must not return null here.
            if (lista.Count == 0) MessageBox.Show("Nessun evento per i filtri indicati");
            else
            {
                // A fresh UCStampaMalattieEdili is built for each print and handed to the dialog
                // along with the list.
                ElsatixXPS dialogxml = new ElsatixXPS(lista, new UCStampaMalattieEdili());
                dialogxml.ShowDialog();
            }
        }
    }
}
