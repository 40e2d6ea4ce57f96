/*
 * Holds the filter values and result lists that the log screen binds to, and runs every load and
 * print for its four panels. The constructor fills ListaUtenti, ListaTipiAccesso and
 * ListaPostazioni once. After that, each Visualizza method replaces one result list with a fresh
 * provider query built from the current filters. Each Stampa method runs the same query, builds
 * two header parameters and shows the report dialog modally. The filters are shared across panels:
 * TipoFiltro serves panels 1 and 3, UtenteFiltro serves panels 1, 2 and 4, and ListaLog holds
 * whichever of panels 1 or 2 loaded last.
 */
using LogOperazioni.DataAccess;
using LogOperazioni.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Security.Policy;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace LogOperazioni.VVModel
{
    public class LogOperazioniVVM : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Public stack of user controls; Page1 creates it and pushes the first control, and
        /// nothing in this class reads it.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private LogOperazioniProvider provider;
        private ObservableCollection<Utenti> listautenti;
        public ObservableCollection<Utenti> ListaUtenti {
            get { return listautenti; }
            set { listautenti = value; OnPropertyChanged(nameof(ListaUtenti)); }
        }
        private ObservableCollection<Logoperazioni> listalog;
        public ObservableCollection<Logoperazioni> ListaLog {
            get { return listalog; }
            set { listalog = value; OnPropertyChanged(nameof(ListaLog)); }
        }
        private ObservableCollection<Logscheduler> listascheduler;
        public ObservableCollection<Logscheduler> ListaScheduler
        {
            get { return listascheduler; }
            set { listascheduler = value; OnPropertyChanged(nameof(ListaScheduler)); }
        }
        private ObservableCollection<Logchiusureriaperture> listachiusureriaperture;
        public ObservableCollection<Logchiusureriaperture> ListaChiusureRiaperture
        {
            get { return listachiusureriaperture; }
            set { listachiusureriaperture = value; OnPropertyChanged(nameof(ListaChiusureRiaperture)); }
        }

        /// <summary>
        /// Read by the operations, access and panel-4 queries and by the operations and access
        /// print headers, but not by the scheduler query.
        /// </summary>
        private string utentefiltro;
        public string UtenteFiltro
        {
            get { return utentefiltro; }
            set { utentefiltro = value; OnPropertyChanged(nameof(UtenteFiltro)); }
        }
        /// <summary>
        /// Shared by panels 1 and 3 as their type filter; UCLogOperazioni also reads it to choose
        /// the type field's tooltip.
        /// </summary>
        private string tipofiltro;
        public string TipoFiltro
        {
            get { return tipofiltro; }
            set { tipofiltro = value; OnPropertyChanged(nameof(TipoFiltro)); }
        }
        /// <summary>
        /// Both date bounds are nullable and feed every query; print headers add each bound only
        /// when IsNullOrZero returns false for it.
        /// </summary>
        private DateTime? datainiziofiltro;
        public DateTime? DataInizioFiltro
        {
            get { return datainiziofiltro; }
            set { datainiziofiltro = value; OnPropertyChanged(nameof(DataInizioFiltro)); }
        }
        private DateTime? datafinefiltro;
        public DateTime? DataFineFiltro
        {
            get { return datafinefiltro; }
            set { datafinefiltro = value; OnPropertyChanged(nameof(DataFineFiltro)); }
        }
        private ObservableCollection<Tabelle> listatipiaccesso;
        public ObservableCollection<Tabelle> ListaTipiAccesso
        {
            get { return listatipiaccesso; }
            set { listatipiaccesso = value; OnPropertyChanged(nameof(ListaTipiAccesso)); }
        }
        /// <summary>
        /// Starts as the empty string, the code of the "Tutti" entry, while the other text filters
        /// start null; both empty and null are left out of the printed header.
        /// </summary>
        private string tipoaccessofiltro = string.Empty;
        public string TipoAccessoFiltro {
            get { return tipoaccessofiltro; }
            set { tipoaccessofiltro = value; OnPropertyChanged(nameof(TipoAccessoFiltro)); }
        }
        private ObservableCollection<Tabelle> listapostazioni;
        public ObservableCollection<Tabelle> ListaPostazioni
        {
            get { return listapostazioni; }
            set { listapostazioni = value; OnPropertyChanged(nameof(ListaPostazioni)); }
        }
        /// <summary>
        /// Starts empty like TipoAccessoFiltro and, when set, is used only by the access query and
        /// its header.
        /// </summary>
        private string postazionefiltro = string.Empty;
        public string PostazioneFiltro
        {
            get { return postazionefiltro; }
            set { postazionefiltro = value; OnPropertyChanged(nameof(PostazioneFiltro)); }
        }
        /// <summary>
        /// Starts at 1, matching the first tab through UCLogOperazioni.CambioPannello; the buttons
        /// read it to choose which load or print runs.
        /// </summary>
        private int pannellocorrente = 1;
        public int PannelloCorrente
        {
            get { return pannellocorrente; }
            set { pannellocorrente = value; OnPropertyChanged(nameof(PannelloCorrente)); }
        }
        private string risorsafiltro;
        public string RisorsaFiltro
        {
            get { return risorsafiltro; }
            set { risorsafiltro = value; OnPropertyChanged(nameof(RisorsaFiltro)); }
        }

        /// <summary>
        /// Loads ListaUtenti and ListaPostazioni through the provider at construction, so the
        /// provider must be usable before the view model exists; the access-type list is built in
        /// code.
        /// </summary>
        public LogOperazioniVVM(LogOperazioniProvider provider)
        {
            this.provider = provider;
            ListaUtenti = this.provider.CaricaUtenti();
            ListaTipiAccesso = new ObservableCollection<Tabelle>();
            // The first entry's code is empty, so selecting it makes StampaAccessi add no type
            // text to the header.
            ListaTipiAccesso.Add(new Tabelle { Codice = "", Descrizione = "Tutti" });
            ListaTipiAccesso.Add(new Tabelle { Codice = "AP", Descrizione = "Apertura programma" });
            ListaTipiAccesso.Add(new Tabelle { Codice = "CP", Descrizione = "Chiusura programma" });
            ListaTipiAccesso.Add(new Tabelle { Codice = "AF", Descrizione = "Apertura funzione" });
            ListaTipiAccesso.Add(new Tabelle { Codice = "CF", Descrizione = "Chiusura funzione" });
            ListaTipiAccesso.Add(new Tabelle { Codice = "AI", Descrizione = "Richiamo interno" });
            ListaPostazioni = this.provider.GetPostazioni();

            // Set through the property so that PropertyChanged is raised for the starting panel.
            PannelloCorrente = 1;
        }

        /// <summary>
        /// Setters call this on every assignment, even when the value is unchanged; the null check
        /// avoids throwing when nothing is subscribed.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Reloads ListaLog with the panel-1 filters, so the on-screen list also updates, then
        /// opens the LogOperazioniDettaglio report. ShowDialog blocks until the report window
        /// closes, and only then is the arrow cursor restored.
        /// </summary>
        internal void Stampa()
        {
            Mouse.OverrideCursor = Cursors.Wait;

            ListaLog = provider.CaricaLog(UtenteFiltro, DataInizioFiltro, DataFineFiltro, TipoFiltro);

            List<ParametriReport> listaparam = new List<ParametriReport>();
            ParametriReport param = new ParametriReport();
            param.Nome = "Intestazione1";
            param.Valore = "Log operazioni ";
            // Builds Intestazione1 from the dates: a start date alone gives "Log operazioni dal
            // <start>", and both dates give "Log operazioni dal <start> al <end>".
            if (!DataInizioFiltro.IsNullOrZero())
                param.Valore += "dal " + DataInizioFiltro.Value.ToShortDateString();
            if (!DataFineFiltro.IsNullOrZero())
                param.Valore += " al " + DataFineFiltro.Value.ToShortDateString();
            listaparam.Add(param);
            param = new ParametriReport();
            param.Nome = "Intestazione2";
            param.Valore = string.Empty;
            // With user X and type T this yields "Utente X Tipo T"; with only a type it yields
            // "Tipo T"; with neither it stays an empty string.
            if (!string.IsNullOrEmpty(UtenteFiltro))
                param.Valore += "Utente " + UtenteFiltro + " ";
            if (!string.IsNullOrEmpty(TipoFiltro))
                param.Valore += "Tipo " + TipoFiltro;
            listaparam.Add(param);

            ElsatixRepo repo = null;
            repo = new ElsatixRepo("LogOperazioni", ListaLog, "LogOperazioniDettaglio.rdlc", listaparam);
            repo.ShowDialog();

            Mouse.OverrideCursor = Cursors.Arrow;
        }
        /// <summary>
        /// Same steps as Stampa but with the access query and report; it also overwrites ListaLog,
        /// the list that panel 1 shows.
        /// </summary>
        internal void StampaAccessi()
        {
            Mouse.OverrideCursor = Cursors.Wait;

            ListaLog = provider.CaricaLogAccessi(UtenteFiltro, DataInizioFiltro, DataFineFiltro, TipoAccessoFiltro, PostazioneFiltro);

            List<ParametriReport> listaparam = new List<ParametriReport>();
            ParametriReport param = new ParametriReport();
            param.Nome = "Intestazione1";
            param.Valore = "Log accessi ";
            if (!DataInizioFiltro.IsNullOrZero())
                param.Valore += "dal " + DataInizioFiltro.Value.ToShortDateString();
            if (!DataFineFiltro.IsNullOrZero())
                param.Valore += " al " + DataFineFiltro.Value.ToShortDateString();
            listaparam.Add(param);
            param = new ParametriReport();
            param.Nome = "Intestazione2";
            param.Valore = string.Empty;
            if (!string.IsNullOrEmpty(UtenteFiltro))
                param.Valore += "Utente " + UtenteFiltro + " ";
            // Intestazione2 here adds the access-type code and then the postazione value after the
            // user part, each only when non-empty.
            if (!string.IsNullOrEmpty(TipoAccessoFiltro))
                param.Valore += "Tipo " + TipoAccessoFiltro;
            if (!string.IsNullOrEmpty(PostazioneFiltro))
                param.Valore += "Postazione " + PostazioneFiltro;
            listaparam.Add(param);

            ElsatixRepo repo = null;
            repo = new ElsatixRepo("LogOperazioni", ListaLog, "LogOperazioniAccessi.rdlc", listaparam);
            repo.ShowDialog();

            Mouse.OverrideCursor = Cursors.Arrow;
        }
        /// <summary>
        /// Loads ListaScheduler rather than ListaLog, and its header has no user part because the
        /// scheduler query takes no user filter.
        /// </summary>
        internal void StampaScheduler()
        {
            Mouse.OverrideCursor = Cursors.Wait;

            // The scheduler filter reuses TipoFiltro, the same field the operations tab uses for
            // bridator type.
            ListaScheduler = provider.CaricaScheduler(DataInizioFiltro, DataFineFiltro, TipoFiltro);

            List<ParametriReport> listaparam = new List<ParametriReport>();
            ParametriReport param = new ParametriReport();
            param.Nome = "Intestazione1";
            param.Valore = "Log scheduler ";
            if (!DataInizioFiltro.IsNullOrZero())
                param.Valore += "dal " + DataInizioFiltro.Value.ToShortDateString();
            if (!DataFineFiltro.IsNullOrZero())
                param.Valore += " al " + DataFineFiltro.Value.ToShortDateString();
            listaparam.Add(param);
            param = new ParametriReport();
            param.Nome = "Intestazione2";
            param.Valore = string.Empty;
            if (!string.IsNullOrEmpty(TipoFiltro))
                param.Valore += "Tipo " + TipoFiltro;
            listaparam.Add(param);

            ElsatixRepo repo = null;
            // The report gets the Logscheduler rows, the same list that panel 3 displays.
            repo = new ElsatixRepo("LogOperazioni", ListaScheduler, "LogOperazioniScheduler.rdlc", listaparam);
            repo.ShowDialog();

            Mouse.OverrideCursor = Cursors.Arrow;
        }

        /// <summary>
        /// Runs the same query as Stampa without a report. Assigning a new collection, rather than
        /// clearing the old one, is what raises PropertyChanged for ListaLog.
        /// </summary>
        internal void Visualizza()
        {
            ListaLog = provider.CaricaLog(UtenteFiltro, DataInizioFiltro, DataFineFiltro, TipoFiltro);
        }
        /// <summary>
        /// Writes into ListaLog like Visualizza, so whichever of the two runs last decides what
        /// that list holds.
        /// </summary>
        internal void VisualizzaAccessi()
        {
            ListaLog = provider.CaricaLogAccessi(UtenteFiltro, DataInizioFiltro, DataFineFiltro, TipoAccessoFiltro, PostazioneFiltro);
        }
        internal void VisualizzaScheduler()
        {
            ListaScheduler = provider.CaricaScheduler(DataInizioFiltro, DataFineFiltro, TipoFiltro);
        }

        /// <summary>
        /// Panel 4 filters by user and RisorsaFiltro, not by TipoFiltro; nothing else here reads
        /// RisorsaFiltro.
        /// </summary>
        internal void VisualizzaChiusureRiaperture()
        {
            ListaChiusureRiaperture = provider.CaricaChiusureRiaperture(DataInizioFiltro, DataFineFiltro, UtenteFiltro, RisorsaFiltro);
        }
    }
}
