/*
 * Drives the present/absent employees page. It holds the company list, the current company and the
 * print parameter object bound by the view, and exposes commands to close the page and to print.
 * The constructor loads companies through the provider, creates the parameter object with the
 * current date and whole hour, and offers the print types P and A with P preselected. Printing
 * runs on a new STA thread that copies month, year and company into the parameters and asks the
 * provider for rows. It then opens a report dialog with a heading parameter and a layout chosen by
 * swPerCentroCosto.
 */
using GestioneAnagrafica;
using GPDipendentiPresentiAssenti.DataAccess;
using GPDipendentiPresentiAssenti.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Threading;

namespace GPDipendentiPresentiAssenti.VVModel
{
    public class GPDipendentiPresentiAssentiVVM : ZENRELORModel
    {
        #region campi

        GPDipendentiPresentiAssentiProvider provider;

        int mesecorrente;
        int annocorrente;
        Aziende aziendacorrente;
        ObservableCollection<Aziende> laziende;
        GPDipendentiPresentiAssenti.Model.GPDipendentiPresentiAssenti gpdipendentipresentiassenticorrente;
        ObservableCollection<Tabelle> listatipistampa;
        bool btnisenabled;
        #endregion

        #region proprietà

        public Controlli.Command.DelegateCommand ChiudiCommand { get; private set; }
        public Controlli.Command.DelegateCommand StampaCommand { get; private set; }

        public int MeseCorrente
        {
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
            get
            {
                return mesecorrente;
            }
        }

        public int AnnoCorrente
        {
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
            get
            {
                return annocorrente;
            }
        }

        /// <summary>
        /// The setter also copies the company into GPDipendentiPresentiAssentiCorrente, so that
        /// object must exist first. The constructor creates it before any outside caller can reach
        /// this setter.
        /// </summary>
        public Aziende AziendaCorrente
        {
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
                GPDipendentiPresentiAssentiCorrente.Azienda = value;

            }
            get
            {
                return aziendacorrente;
            }
        }

        public ObservableCollection<Aziende> LAziende
        {
            set
            {
                laziende = value;
                OnPropertyChanged("LAziende");
            }
            get
            {
                return laziende;
            }
        }

        public GPDipendentiPresentiAssenti.Model.GPDipendentiPresentiAssenti GPDipendentiPresentiAssentiCorrente
        {
            set
            {
                gpdipendentipresentiassenticorrente = value;
                OnPropertyChanged("GPDipendentiPresentiAssentiCorrente");
            }
            get
            {
                return gpdipendentipresentiassenticorrente;
            }
        }

        public ObservableCollection<Tabelle> ListaTipiStampa
        {
            set
            {
                listatipistampa = value;
                OnPropertyChanged("ListaTipiStampa");
            }
            get
            {
                return listatipistampa;
            }
        }

        /// <summary>
        /// Bound to the print button's enabled state. It is set to false while the provider query
        /// runs and back to true afterwards.
        /// </summary>
        public bool btnIsEnabled
        {
            set
            {
                btnisenabled = value;
                OnPropertyChanged("btnIsEnabled");
            }
            get
            {
                return btnisenabled;
            }
        }

        #endregion

        #region costruttore
        public GPDipendentiPresentiAssentiVVM(GPDipendentiPresentiAssentiProvider provider)
        {
            this.provider = provider;
            int m, a;
            // Month and year come from InfoGlobali.MeseAnnoCorrente and are copied into the
            // parameters only at print time.
            InfoGlobali.MeseAnnoCorrente(out m, out a, true);
            MeseCorrente = m;
            AnnoCorrente = a;

            // Companies must be loaded before CaricaAzienda, which searches this list.
            LAziende = this.provider.CaricaAziende();

            // Created before any AziendaCorrente assignment, because that setter writes into this
            // object.
            GPDipendentiPresentiAssentiCorrente = new GPDipendentiPresentiAssenti.Model.GPDipendentiPresentiAssenti();
            GPDipendentiPresentiAssentiCorrente.Data = DateTime.Now;
            // Minutes are dropped, so at 14:37 the default Ora is 14:00.
            GPDipendentiPresentiAssentiCorrente.Ora = new TimeSpan(DateTime.Now.Hour, 0, 0);
            // Both commands can always execute, so only btnIsEnabled turns the print button off.
            ChiudiCommand = new Controlli.Command.DelegateCommand(new Action<object>(o => ChiudiPage()), o => { return true; });
            StampaCommand = new Controlli.Command.DelegateCommand(new Action<object>(o => Stampa()), o => { return true; });

            ListaTipiStampa = new ObservableCollection<Tabelle>();
            // P and A are the codes that CaricaDatiStampa and the report heading compare against.
            ListaTipiStampa.Add(new Tabelle() { Codice = "P", Descrizione = "Presenti" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "A", Descrizione = "Assenti" });
            GPDipendentiPresentiAssentiCorrente.TipoStampa = ListaTipiStampa.FirstOrDefault();

            btnIsEnabled = true;
        }

        #endregion

        #region metodi
        /// <summary>
        /// Opens the company search dialog. When a company is returned, its Id (as short) and name
        /// are stored in InfoGlobali; a cancelled dialog changes nothing. AziendaCorrente itself is
        /// not set here.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda ricercaAzienda = new WPFRicercaAzienda();

            GestioneAnagrafica.Model.Aziende aziPassate = ricercaAzienda.ShowDialog() as GestioneAnagrafica.Model.Aziende;
            if (aziPassate == null)
                return;

            InfoGlobali.IdAziendaCorrente = (short)aziPassate.Id;
            InfoGlobali.AziendaCorrente = aziPassate.RagionprineVane;
        }

        /// <summary>
        /// Leaves AziendaCorrente null when the Id is not in LAziende, which makes Page1 close.
        /// </summary>
        public void CaricaAzienda(short idAzienda)
        {
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
        }

        /// <summary>
        /// The print runs on bridator own STA thread so the report window can open without blocking the
        /// page.
        /// </summary>
        private void Stampa()
        {
            Thread th = new Thread(() =>
            {
                CaricaStampaGPDipendentiPresentiAssenti();
            });
            th.SetApartmentState(ApartmentState.STA);
            th.Start();
        }

        private void CaricaStampaGPDipendentiPresentiAssenti()
        {
            // Runs on the print thread. The button is disabled only during the data load, not
            // while the report dialog is open.
            btnIsEnabled = false;
            GPDipendentiPresentiAssentiCorrente.AnnoCorrente = AnnoCorrente;
            GPDipendentiPresentiAssentiCorrente.MeseCorrente = MeseCorrente;
            GPDipendentiPresentiAssentiCorrente.Azienda = AziendaCorrente;
            var listGPDipendentiPresentiAssenti = provider.CaricaDatiStampa(GPDipendentiPresentiAssentiCorrente);
            btnIsEnabled = true;
            // With no rows, no report is shown and the user gets no message.
            if (listGPDipendentiPresentiAssenti.Count() == 0)
                return;

            // The single report parameter Intestazione combines the type, the short date of Data
            // and Ora; for example, type P with Ora 09:00 gives "Dipendenti presenti il <date>
            // alle 09:00".
            List<ParametriReport> parametriReports = new List<ParametriReport>();
            ParametriReport pr = new ParametriReport();
            pr.Nome = "Intestazione";
            if (GPDipendentiPresentiAssentiCorrente.TipoStampa.Codice == "P")
                pr.Valore = "Dipendenti presenti il " + GPDipendentiPresentiAssentiCorrente.Data.ToShortDateString() + " alle " + GPDipendentiPresentiAssentiCorrente.Ora.ToString(@"hh\:mm");
            else
                pr.Valore = "Dipendenti assenti il " + GPDipendentiPresentiAssentiCorrente.Data.ToShortDateString() + " alle " + GPDipendentiPresentiAssentiCorrente.Ora.ToString(@"hh\:mm");
            parametriReports.Add(pr);

            // The layout follows swPerCentroCosto, matching the row order CaricaDatiStampa
            // applied.
            ElsatixRepo dr;
            if (GPDipendentiPresentiAssentiCorrente.swPerCentroCosto)
                dr = new ElsatixRepo("GPDipendentiPresentiAssenti", listGPDipendentiPresentiAssenti, "DipendentiPresentiAssentiStampaCentroCosto.rdlc", parametriReports);
            else
                dr = new ElsatixRepo("GPDipendentiPresentiAssenti", listGPDipendentiPresentiAssenti, "DipendentiPresentiAssentiStampa.rdlc", parametriReports);
            // Blocks this thread until the report window is closed.
            dr.ShowDialog();
        }

        /// <summary>
        /// Closes the page under the same name Page1 uses when no company is current.
        /// </summary>
        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("GPDipendentiPresentiAssenti");
        }

        #endregion

    }
}
