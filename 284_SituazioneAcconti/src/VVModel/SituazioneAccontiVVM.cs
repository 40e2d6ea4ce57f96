/*
 * View model shared by both deposit views. It holds the filter state, loads structures and holders
 * through SituazioneAccontiProvider when it is built, and turns provider data into report datasets
 * and totals shown through ElsatixRepo. Stampa loads deposit rows, merges detail text into the
 * holder, groups rows by deposit to find spent deposits and compute totals, then opens the report.
 * On the editing path, ModificaAccontiAScalare runs first: it fills ListaAccontiAScalare and
 * pushes the editing view onto ListaUC. ModificaImportoAcconto and CaricaEstintiPeriodo then work
 * on that list.
 */
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica;
using Main;
using SituazioneAcconti.DataAccess;
using SituazioneAcconti.Model;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;

using System.Collections.ObjectModel;
using System.Windows.Input;

namespace SituazioneAcconti.VVModel
{
    public class SituazioneAccontiVVM : ZENRELORModel
    {

        #region Properties


        /// <summary>
        /// Navigation stack of user controls. Page1 creates it and pushes the main view,
        /// ModificaAccontiAScalare passes it to InfoPage.VediPage, and the editing view's exit
        /// passes it to InfoPage.EsciPage.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private SituazioneAccontiProvider provider;

       Strutturericettive strutturafiltro;
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set { strutturafiltro = value; OnPropertyChanged("StrutturaFiltro"); }
        }
        
        
        ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set { listastrutture = value; OnPropertyChanged("ListaStrutture"); }
        }

        ObservableCollection<Intestatario> intestatari;
        public ObservableCollection<Intestatario> Intestatari
        {
            get { return intestatari; }
            set { intestatari = value; OnPropertyChanged("Intestatari"); }
        }

        Intestatario intestatariofiltro;
        public Intestatario IntestatarioFiltro
        {
            get { return intestatariofiltro; }
            set { intestatariofiltro = value; OnPropertyChanged("IntestatarioFiltro"); }
        }

        DateTime? dalladatafiltro;
        public DateTime? DallaDataFiltro
        {
            get { return dalladatafiltro; }
            set { dalladatafiltro = value; OnPropertyChanged("DallaDataFiltro"); }
        }

        DateTime? alladatafiltro;
        public DateTime? AllaDataFiltro
        {
            get { return alladatafiltro; }
            set { alladatafiltro = value; OnPropertyChanged("AllaDataFiltro"); }
        }

        int? annofiltro;
        public int? AnnoFiltro
        {
            get { return annofiltro; }
            set { annofiltro = value; OnPropertyChanged("AnnoFiltro"); }
        }

        /// <summary>
        /// When true, Stampa drops deposits whose total equals their summed usage and leaves them
        /// out of the total; StampaVoucher passes it to the provider and adds " non utilizzati" to
        /// the heading. It starts as true.
        /// </summary>
        bool swescludiestinti;
        public bool swEscludiEstinti
        {
            get { return swescludiestinti; }
            set { swescludiestinti = value; OnPropertyChanged("swEscludiEstinti"); }
        }

        /// <summary>
        /// When true, Stampa refuses to run without AllaDataFiltro; the flag is also passed to
        /// GetDatiStampa.
        /// </summary>
        bool swstampaalladata;
        public bool swStampaAllaData
        {
            get { return swstampaalladata; }
            set { swstampaalladata = value; OnPropertyChanged("swStampaAllaData"); }
        }



        ObservableCollection<Tabelle> causali;
        public ObservableCollection<Tabelle> Causali
        {
            get { return causali; }
            set { causali = value; OnPropertyChanged("Causali"); }
        }

        Tabelle causalefiltro;
        public Tabelle CausaleFiltro
        {
            get { return causalefiltro; }
            set { causalefiltro = value; OnPropertyChanged("CausaleFiltro"); }
        }

        int? prenotazionefiltro;
        public int? PrenotazioneFiltro
        {
            get { return prenotazionefiltro; }
            set { prenotazionefiltro = value; OnPropertyChanged("PrenotazioneFiltro"); }
        }


        /// <summary>
        /// Rows of the editing view. Every load or edit replaces the whole collection, so the
        /// setter's notice rebinds the list.
        /// </summary>
        ObservableCollection<DatoStampa> listaaccontiascalare;
        public ObservableCollection<DatoStampa> ListaAccontiAScalare
        {
            get { return listaaccontiascalare; }
            set { listaaccontiascalare = value; OnPropertyChanged("ListaAccontiAScalare"); }
        }

        bool swstampasoloeventi;
        public bool swStampaSoloEventi
        {
            get { return swstampasoloeventi; }
            set { swstampasoloeventi = value; OnPropertyChanged("swStampaSoloEventi"); }
        }

        #endregion


        /// <summary>
        /// Needs at least one structure from CaricaStrutture, because First throws
        /// InvalidOperationException on an empty collection.
        /// </summary>
        public SituazioneAccontiVVM(SituazioneAccontiProvider provider)
        {
            this.provider = provider;

            ListaStrutture = this.provider.CaricaStrutture();
            StrutturaFiltro = ListaStrutture.First();

            Intestatari = provider.GetIntestatari();

            Causali = new ObservableCollection<Tabelle>();
            Causali.Add(new Tabelle() { Codice = "AP", Descrizione = "Acconti su Prenotazione" });
            Causali.Add(new Tabelle() { Codice = "AS", Descrizione = "Acconti a Scalare" });
            Causali.Add(new Tabelle() { Codice = "ID", Descrizione = "Incasso Depositi" });
            Causali.Add(new Tabelle() { Codice = "DC", Descrizione = "Depositi Cauzionali" });
            Causali.Add(new Tabelle() { Codice = "EP", Descrizione = "Erogazione Prestiti" });
            Causali.Add(new Tabelle() { Codice = "CP", Descrizione = "Caparre" });


            swEscludiEstinti = true;
            CausaleFiltro = null;

            swStampaSoloEventi = false;

        }


        public void Stampa()
        {
            if (swStampaAllaData && FunzioniNumeriche.IsNullOrZero(AllaDataFiltro))
            {
                MessageBox.Show("Impostare la data finale!",InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            Mouse.OverrideCursor = Cursors.Wait;

            // All filters go to the provider. The rows that come back become the report dataset
            // before any exclusion.
            ObservableCollection<DatoStampa> ListaDati = provider.GetDatiStampa(DallaDataFiltro, AllaDataFiltro, IntestatarioFiltro, CausaleFiltro, swEscludiEstinti, AnnoFiltro, PrenotazioneFiltro, swStampaAllaData, swStampaSoloEventi);


            // An empty or null detail leaves the holder unchanged; otherwise holder "H" with
            // detail "D" becomes "H: D". This runs before grouping and does not affect the totals.
            foreach (DatoStampa dato in ListaDati.Where(x => x.DescrizioneDettaglio != null && x.DescrizioneDettaglio != string.Empty))
                dato.IntestatarioAcconto = dato.IntestatarioAcconto + ": " + dato.DescrizioneDettaglio;

            // The query keeps the collection ListaDati points to now and runs again on each
            // enumeration, so later reassignments of ListaDati do not change the groups. For
            // example, rows (total 100, used 40) and (total 100, used 60) for one deposit give
            // Acconto 100 and Utilizzo 100.
            var datigrupposelect = from x in ListaDati
                                   group x by new { x.IdAcconto } into g
                                   select new  { id = g.Key.IdAcconto, Acconto = g.Max(a => a.TotaleAcconto), Utilizzo = g.Sum(u => u.Utilizzo) };

            if (swEscludiEstinti)
            {
                // A deposit whose total equals bridator usage counts as spent, and all of bridator rows are
                // dropped. The list is rebuilt once for each spent deposit.
                foreach (var item in datigrupposelect.Where(x => x.Acconto - x.Utilizzo == 0))
                {
                    // Reassigning ListaDati here does not disturb the loop, since the groups
                    // enumerate the original collection.
                    ListaDati = new ObservableCollection<DatoStampa>(ListaDati.Where(x => x.IdAcconto != item.id));
                }


            }

            if (ListaDati.Count == 0) MessageBox.Show("Nessun dato per i filtri richiesti");
            else
            {

                List<ParametriReport> ListaParametriReport = new List<ParametriReport>();
                ListaParametriReport.Add(new ParametriReport() { Nome = "Struttura", Valore = StrutturaFiltro.Descrizione });

                StringBuilder strintestazione = new StringBuilder();
                // The heading reads "dal <date> al <date> " in dd/MM/yyyy form. Either part is
                // left out when its filter is empty, and with neither it is an empty string.
                if (DallaDataFiltro.HasValue) strintestazione.Append("dal " + DallaDataFiltro.Value.ToString("dd/MM/yyyy") + " ");
                if (AllaDataFiltro.HasValue) strintestazione.Append("al " + AllaDataFiltro.Value.ToString("dd/MM/yyyy") + " ");

                decimal totaleacconto = 0;

                // Totals come from the groups over the unfiltered rows, so spent deposits are left
                // out here by the same test used above. For example, a spent deposit of 100 plus a
                // deposit of 200 with 50 used gives 200 total, 50 used and 150 residual; without
                // exclusion it gives 300, 150 and 150.
                if (swescludiestinti) totaleacconto = datigrupposelect.Where(x => x.Acconto - x.Utilizzo != 0).Sum(x => x.Acconto);
                else totaleacconto = datigrupposelect.Sum(x => x.Acconto);




                // Usage is summed over the rows actually printed, so it matches the deposits kept
                // in totaleacconto.
                decimal totaleutilizzo = ListaDati.Sum(x => x.Utilizzo);
                decimal totaleresiduo = totaleacconto - totaleutilizzo;





                ListaParametriReport.Add(new ParametriReport() { Nome = "Intestazione", Valore = strintestazione.ToString() });
                ListaParametriReport.Add(new ParametriReport() { Nome = "TotaleAcconto", Valore = totaleacconto.ToString() });
                ListaParametriReport.Add(new ParametriReport() { Nome = "TotaleUtilizzo", Valore = totaleutilizzo.ToString() });
                ListaParametriReport.Add(new ParametriReport() { Nome = "TotaleResiduo", Valore = totaleresiduo.ToString() });



                // ShowDialog blocks until the report window closes; only then is the cursor reset.
                ElsatixRepo dr = new ElsatixRepo("SituazioneAcconti", ListaDati, "SituazioneAcconti.rdlc", ListaParametriReport);
                dr.ShowDialog();
            }

            Mouse.OverrideCursor = Cursors.Arrow;
        }

        public void StampaVoucher()
        {
            Mouse.OverrideCursor = Cursors.Wait;

            // Only the spent-deposit flag reaches the voucher query; the date, holder, causal,
            // year and booking filters are not passed.
            ObservableCollection<DatoVoucher> ListaDati = provider.GetDatiVoucher(swEscludiEstinti);

            if (ListaDati.Count == 0) MessageBox.Show("Nessun dato per i filtri richiesti");
            else
            {

                List<ParametriReport> ListaParametriReport = new List<ParametriReport>();
                ListaParametriReport.Add(new ParametriReport() { Nome = "Struttura", Valore = StrutturaFiltro.Descrizione });

                string strintestazione = string.Empty;
                if (swescludiestinti) strintestazione = " non utilizzati";


                ListaParametriReport.Add(new ParametriReport() { Nome = "Intestazione", Valore = strintestazione.ToString() });




                ElsatixRepo dr = new ElsatixRepo("SituazioneAcconti", ListaDati, "SituazioneVoucher.rdlc", ListaParametriReport);
                dr.ShowDialog();
            }

            Mouse.OverrideCursor = Cursors.Arrow;
        }

        internal void ModificaAccontiAScalare()
        {

            // In debug mode the WPFInputPassword dialog is skipped. Otherwise, any DialogResult
            // other than true ends the method before loading.
            if (!InfoGlobali.ModalitaDebug)
            {
                WPFInputPassword wpf = new WPFInputPassword("", "");
                wpf.ShowDialog();

                if (wpf.DialogResult != true) return;
            }



           ListaAccontiAScalare = provider.CaricaAccontiAScalare();

            InfoPage.VediPage<UCSituazioneAccontiModifica>(ListaUC, this);
        }

        internal void ModificaImportoAcconto(DatoStampa dato)
        {


            InputBox ib = new InputBox("Imposta il valore", TipoTexbox.Decimale, 7, 2);
            ib.Valore = dato.TotaleAcconto;
            ib.ShowDialog();

            // A cancelled or closed box skips the update but still reloads the list below.
            if (ib.DialogResult.HasValue && ib.DialogResult.Value)
            {
                // The new total may not drop below what has been used. With Utilizzo 80, a value
                // of 70 is refused and 80 is accepted, leaving Residuo 0. A refusal returns
                // without reloading.
                if(ib.ValoreDecimale < dato.Utilizzo)
                {
                    MessageBox.Show("Importo non valido!");
                    return;
                }

                // The row is changed in memory and then stored through the provider by IdAcconto.
                dato.TotaleAcconto = ib.ValoreDecimale;
                provider.AggiornaImportoAcconto(dato.IdAcconto, ib.ValoreDecimale);
            }

            ListaAccontiAScalare = provider.CaricaAccontiAScalare();
        }

        internal void CaricaEstintiPeriodo()
        {
            // Both ends of the period are required, and the check goes through
            // FunzioniNumeriche.IsNullOrZero.
            if(FunzioniNumeriche.IsNullOrZero(DallaDataFiltro) || FunzioniNumeriche.IsNullOrZero(AllaDataFiltro))
            {
                MessageBox.Show("Definire il periodo!");
                return;
            } 


            // The period overload of CaricaAccontiAScalare replaces the editing list; the other
            // filters are not used.
            ListaAccontiAScalare = provider.CaricaAccontiAScalare(DallaDataFiltro, AllaDataFiltro);
        }
    }
}
