/*
 * Drives the page: holds the selected company and print parameters, exposes close and print
 * commands, and runs three report flows and a CSV export through the provider. The constructor
 * loads the company list and seeds the parameters with the global month and year, the
 * closed-relationship flag off and the first print order. Each report flow clears btnIsEnabled,
 * shows progress in Riga, opens a report dialog only when rows come back, then re-enables the
 * button. The print command runs on its own STA thread; the other flows are called directly from
 * button handlers.
 */
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using SituazioneRatei.DataAccess;
using SituazioneRatei.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows;
using System.Windows.Input;

namespace SituazioneRatei.VVModel
{
    public class SituazioneRateiVVM : ZENRELORModel
    {
        SituazioneRateiProvider provider;
        Aziende aziendacorrente;
        ObservableCollection<Aziende> listaaziende;
        GestioneSituazioneRatei gestioneSituazioneRatei;
        /// <summary>
        /// Filled by the print flow and passed as the data of the report.
        /// </summary>
        ObservableCollection<Model.SituazioneRatei> listaSituazioneRatei;
        ObservableCollection<Tabelle> listaordinestampa;
        /// <summary>
        /// Backing field of Riga, the progress text; the local variable riga in ControlloGenerale
        /// is a different value.
        /// </summary>
        string riga;
        bool btnisenabled;
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }

        public SituazioneRateiVVM(SituazioneRateiProvider provider)
        {
            this.provider = provider;
            // Month and year come back through out parameters and become the initial values of the
            // parameters object below.
            InfoGlobali.MeseAnnoCorrente(out int mese, out int anno, true);
            ListaAziende = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAziende();
            // Both commands can always execute, because their CanExecute returns true.
            ChiudiCommand =  new DelegateCommand(o => ChiudiPage(), o=>true );
            StampaCommand = new DelegateCommand(o => StampaSituazioneRatei(), o => true);
            GestioneSituazioneRatei = new GestioneSituazioneRatei();
            GestioneSituazioneRatei.MeseCorrente = mese;
            GestioneSituazioneRatei.AnnoCorrente = anno;
            GestioneSituazioneRatei.swAncheRapportiChiusi = false;
            // Two fixed print orders are offered, code A and code P; making the first the default
            // means OrdineStampa is set before any print runs.
            ListaOrdineStampa= new ObservableCollection<Tabelle>();
            ListaOrdineStampa.Add(new Tabelle() { Codice="A", Descrizione="Alfabetica"});
            ListaOrdineStampa.Add(new Tabelle() { Codice = "P", Descrizione = "Progressivo assunzione" });
            GestioneSituazioneRatei.OrdineStampa = ListaOrdineStampa.First();
            btnIsEnabled = true;
        }

        public Aziende AziendaCorrente
        {
            get
            {
                return aziendacorrente;
            }
            set
            {
                aziendacorrente = value;

                // Reference comparison, so the global company and user refresh run only when a
                // different object is assigned. A differing value must not be null, because bridator Id
                // is read.
                if (AziendaCorrente != GestioneSituazioneRatei.Azienda)
                {
                    InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
                    InfoGlobali.AziendaCorrente = AziendaCorrente.RagionprineVane;
                    Main.DataAccess.CambioAziendaProvider provider = new Main.DataAccess.CambioAziendaProvider();
                    // The user refresh runs only after the global id and company name have been
                    // updated.
                    provider.AggiornaUtenti();
                    // Recording the company on the parameters object last means a later assignment
                    // of this same object skips the block.
                    GestioneSituazioneRatei.Azienda = AziendaCorrente;
                   
                }
                OnPropertyChanged("AziendaCorrente");
            }
        }

        public ObservableCollection<Aziende> ListaAziende
        {
            get
            {
                return listaaziende;
            }

            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        public GestioneSituazioneRatei GestioneSituazioneRatei
        {
            get
            {
                return gestioneSituazioneRatei;
            }

            set
            {
                gestioneSituazioneRatei = value;
                OnPropertyChanged("GestioneSituazioneRatei");
            }
        }

        public ObservableCollection<Model.SituazioneRatei> ListaSituazioneRatei
        {
            get
            {
                return listaSituazioneRatei;
            }

            set
            {
                listaSituazioneRatei = value;
                OnPropertyChanged("ListaSituazioneRatei");
            }
        }

        public ObservableCollection<Tabelle> ListaOrdineStampa
        {
            get
            {
                return listaordinestampa;
            }

            set
            {
                listaordinestampa = value;
                OnPropertyChanged("ListaOrdineStampa");
            }
        }

        public string Riga
        {
            get
            {
                return riga;
            }

            set
            {
                riga = value;
                OnPropertyChanged("Riga");
            }
        }

        public bool btnIsEnabled
        {
            get
            {
                return btnisenabled;
            }

            set
            {
                btnisenabled = value;
                OnPropertyChanged("btnIsEnabled");
            }
        }

        /// <summary>
        /// Presenta le aziende abilitate e imposta come corrente l'azienda selezionata.
        /// </summary>
        public void RicercaAziende()
        {
            GestioneAnagrafica.WPFRicercaAzienda rda = new GestioneAnagrafica.WPFRicercaAzienda();
            Aziende az = rda.ShowDialog();
            // A cancelled dialog returns null and leaves the global company unchanged.
            if (az == null)
                return;

            // Only the global id and name are updated here; AziendaCorrente on this view model is
            // not assigned.
            InfoGlobali.IdAziendaCorrente = (short)az.Id;
            InfoGlobali.AziendaCorrente = az.RagionprineVane;
            Main.DataAccess.CambioAziendaProvider cambioprovider = new Main.DataAccess.CambioAziendaProvider();
            cambioprovider.AggiornaUtenti();

        }
        /// <summary>
        /// Carica i dati in un thread separato e richiama la stampa
        /// </summary>
        private void StampaSituazioneRatei()
        {
            // Loading and the report dialog run on a new thread set to STA, which a WPF window
            // needs; the command returns at once.
            Thread CaricaDati = new Thread(() =>
            {
                CaricaStampaSituazioneRatei();
            });

            CaricaDati.SetApartmentState(ApartmentState.STA);
            CaricaDati.Start();
        }
        private void CaricaStampaSituazioneRatei()
        {
            // The button flag stays false for the whole computation and is set back to true at the
            // end, also when no rows come back.
            btnIsEnabled = false;
            Riga = "Inizio calcolo";
            // The provider receives this view model as well as the parameters, so it can reach
            // Riga and btnIsEnabled while it works.
            ListaSituazioneRatei = provider.GetSituazioneRatei(GestioneSituazioneRatei, this);
            Riga = string.Empty;
            // The report opens only for at least one row. Its Mese parameter is the month
            // description plus the year padded to four digits, so year 987 gives "0987".
            if (ListaSituazioneRatei.Count() > 0)
            {
                List<ParametriReport> liPar = new List<ParametriReport>();
                liPar.Add(new ParametriReport() { Nome = "Mese", Valore = InfoGlobali.DescrizioneMese(GestioneSituazioneRatei.MeseCorrente) + " " + GestioneSituazioneRatei.AnnoCorrente.ToString("0000") });
                ElsatixRepo dr = new ElsatixRepo(ListaSituazioneRatei, "SituazioneRatei.rdlc", liPar);
                dr.ShowDialog();
               
            }
            btnIsEnabled = true;
        }

        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("SituazioneRatei");
        }

        internal void ControlloGenerale()
        {
            bool SoloAttivi = true;
            //Chiedo se facendo il controllo vuole escludere anche i ratei che hanno una quota teorica a zero
            MessageBoxResult mb = MessageBox.Show("Escludo i ratei azzerati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
            // Cancel stops the check; Yes, the default button, keeps SoloAttivi true and No sets
            // it to false.
            if (mb == MessageBoxResult.Cancel)
                return;
            if (mb == MessageBoxResult.No) SoloAttivi = false;
            MessageBox.Show("Il controllo potrebbe impiegare qualche minuto!");
            // The wait cursor covers only the synchronous provider call and is set back to the
            // arrow before the results are checked.
            Mouse.OverrideCursor = Cursors.Wait;
            ObservableCollection<ControlloRatei> listacontrolloratei = provider.ControlloRatei(GestioneSituazioneRatei, this, SoloAttivi);
            Mouse.OverrideCursor = Cursors.Arrow;
            // With an empty result no file is asked for or written.
            if (listacontrolloratei.Count() == 0)
            {
                MessageBox.Show("Nessun dato da esporre!");
                return;
            }


            string nomefile = Varie.SalvaFile("ControlloRatei", "csv");
            // Cells are separated by semicolons and every cell ends with one, so each line has a
            // trailing separator.
            StreamWriter file = new StreamWriter(nomefile);
            // Four fixed columns, then two columns for each of the 18 values, 40 columns in all;
            // the order must match the AggiungiValore calls below.
            string riga = "Nome;Azienda;Assunzione;Licenziamento;";

            riga = riga + IntestaValore("Addiz.Reg.");
            riga = riga + IntestaValore("Addiz.Com.");
            riga = riga + IntestaValore("AFIrpef");
            riga = riga + IntestaValore("AFCreditoIrpef");
            riga = riga + IntestaValore("AFIrpefRegionale");
            riga = riga + IntestaValore("AFCreditoIrpefRegionale");
            riga = riga + IntestaValore("AFIrpefComunale");
            riga = riga + IntestaValore("AFCreditoIrpefComunale");
            riga = riga + IntestaValore("AFIrpefAcconto1");
            riga = riga + IntestaValore("AFIrpefAcconto2");
            riga = riga + IntestaValore("AFTassazioneSeparata");
            riga = riga + IntestaValore("AFAccontoIrpefComunale");
            riga = riga + IntestaValore("AFImpostaSostitutiva");
            riga = riga + IntestaValore("AFCedolareSecca");
            riga = riga + IntestaValore("AFCreditoCedolareSecca");
            riga = riga + IntestaValore("AFCedolareSeccaAcconto1");
            riga = riga + IntestaValore("AFCedolareSeccaAcconto2");
            riga = riga + IntestaValore("AFContributoSolidarieta");

            file.WriteLine(riga);
           
            foreach (ControlloRatei item in listacontrolloratei)
            {
                // The first two value labels in the header are abbreviations, while the properties
                // read here are AddizionaleRegionale and AddizionaleComunale.
                riga = item.Nome + ";";
                riga = riga +item.CodiceAzienda.ToString() + ";";
                // A null date gives an empty cell; other dates use the current culture's short
                // date format.
                riga = riga + (item.DataAssunzione == null ? "" : item.DataAssunzione.Value.ToShortDateString()) + ";";
                riga = riga + (item.DataLicenziamento == null ? "" : item.DataLicenziamento.Value.ToShortDateString()) + ";";

                riga = riga + AggiungiValore(item, "AddizionaleRegionale");
                riga = riga + AggiungiValore(item, "AddizionaleComunale");

                riga = riga + AggiungiValore(item, "AFIrpef");
                riga = riga + AggiungiValore(item, "AFCreditoIrpef");
                riga = riga + AggiungiValore(item, "AFIrpefRegionale");
                riga = riga + AggiungiValore(item, "AFCreditoIrpefRegionale");
                riga = riga + AggiungiValore(item, "AFIrpefComunale");
                riga = riga + AggiungiValore(item, "AFCreditoIrpefComunale");
                riga = riga + AggiungiValore(item, "AFIrpefAcconto1");
                riga = riga + AggiungiValore(item, "AFIrpefAcconto2");
                riga = riga + AggiungiValore(item, "AFTassazioneSeparata");
                riga = riga + AggiungiValore(item, "AFAccontoIrpefComunale");
                riga = riga + AggiungiValore(item, "AFImpostaSostitutiva");
                riga = riga + AggiungiValore(item, "AFCedolareSecca");
                riga = riga + AggiungiValore(item, "AFCreditoCedolareSecca");
                riga = riga + AggiungiValore(item, "AFCedolareSeccaAcconto1");
                riga = riga + AggiungiValore(item, "AFCedolareSeccaAcconto2");
                riga = riga + AggiungiValore(item, "AFContributoSolidarieta");

                file.WriteLine(riga);
            }
            // The file is written only once every row has been written.
            file.Close();
            MessageBox.Show("Esportazione Completata");

        }
        /// <summary>
        /// Returns the two header cells for one value, for example "AFIrpef" gives "AFIrpef
        /// dov.;AFIrpef op.;".
        /// </summary>
        private string IntestaValore(string nomevalore)
        {
            string riga = string.Empty;
            riga = riga + nomevalore + " dov.;";
            riga = riga + nomevalore + " op.;";
            return riga;
        }
        /// <summary>
        /// Reads by reflection the properties named value plus "Previsto" and value plus "Operato",
        /// for example AFIrpefPrevisto and AFIrpefOperato, and returns them as two cells in the
        /// same order as IntestaValore. If no property has that name, GetProperty returns null and
        /// the call throws.
        /// </summary>
        private string AggiungiValore(ControlloRatei item , string nomevalore)
        {
            string riga = string.Empty;
            // The as cast turns a null value, or one that is not a decimal, into null, which
            // becomes an empty cell.
            decimal? val = item.GetType().GetProperty(nomevalore + "Previsto").GetValue(item, null) as decimal?;
            if (val != null) Console.WriteLine("");
            // The value is converted with the current culture, so the decimal separator in the CSV
            // follows it.
            riga = riga + (val == null ? "" : val.ToString()) + ";";
            val = item.GetType().GetProperty(nomevalore + "Operato").GetValue(item, null) as decimal?;
            riga = riga + (val == null ? "" : val.ToString()) + ";";
            return riga;
        }

        /// <summary>
        /// Runs on the caller's thread from the button handler, unlike the print command. The two
        /// report parameters are the company name and a title that ends with the month description
        /// and the four-digit year.
        /// </summary>
        internal void Quoteteoriche()
        {
            btnIsEnabled = false;
            Riga = "Inizio calcolo";
            // The provider gets this view model so it can reach Riga while the month's rows are
            // computed.
            ObservableCollection<RateiMese> ListaRatei = provider.GetRateiMese(GestioneSituazioneRatei, this);
            Riga = string.Empty;
            if (ListaRatei.Count() > 0)
            {
                List<ParametriReport> liPar = new List<ParametriReport>();
                liPar.Add(new ParametriReport() { Nome = "Azienda", Valore = AziendaCorrente.RagionprineVane});
                liPar.Add(new ParametriReport() { Nome = "Titolo", Valore = "Stampa quote ratei teoriche del mese di " + InfoGlobali.DescrizioneMese(GestioneSituazioneRatei.MeseCorrente) + " " + GestioneSituazioneRatei.AnnoCorrente.ToString("0000") });
                ElsatixRepo dr = new ElsatixRepo("SituazioneRatei", ListaRatei, "SituazioneRateiMese.rdlc", liPar);
                dr.ShowDialog();

            }
            btnIsEnabled = true;
        }


        /// <summary>
        /// Same flow as Quoteteoriche, but with the rows from CheckRateiMese and a different title;
        /// both use the same report layout SituazioneRateiMese.rdlc.
        /// </summary>
        internal void CheckQuoteteoriche()
        {
            btnIsEnabled = false;
            Riga = "Inizio calcolo";
            ObservableCollection<RateiMese> ListaRatei = provider.CheckRateiMese(GestioneSituazioneRatei, this);
            Riga = string.Empty;
            // If no row comes back, no report opens and the button is simply enabled again.
            if (ListaRatei.Count() > 0)
            {
                List<ParametriReport> liPar = new List<ParametriReport>();
                liPar.Add(new ParametriReport() { Nome = "Azienda", Valore = AziendaCorrente.RagionprineVane });
                liPar.Add(new ParametriReport() { Nome = "Titolo", Valore = "Stampa quote non calcolate del mese di " + InfoGlobali.DescrizioneMese(GestioneSituazioneRatei.MeseCorrente) + " " + GestioneSituazioneRatei.AnnoCorrente.ToString("0000") });
                ElsatixRepo dr = new ElsatixRepo("SituazioneRatei", ListaRatei, "SituazioneRateiMese.rdlc", liPar);
                dr.ShowDialog();

            }
            btnIsEnabled = true;
        }
    }
}
