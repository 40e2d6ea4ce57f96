/*
 * Backs the comparison screen: the constructor loads structures, departments, channels and goods
 * categories through the provider and exposes them, with the chosen filters, for binding. Choosing
 * a structure reloads its meal arrangements, and choosing a department rebuilds the sub-department
 * checklist from those arrangements or from the sales channels, so the constructor sets the
 * structure before the department. StampaRiassunto fetches guest counts or department totals, adds
 * header and year parameters, and opens the report dialog.
 */
using ConfrontoReparti.DataAccess;
using ConfrontoReparti.Model;
using Libreria;
using LibreriaHotel;
using LibreriaHotel.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace ConfrontoReparti.VVModel
{
    public class ConfrontoRepartiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of user controls shown on the page; Page1 creates it and pushes the first control.
        /// </summary>
        public Stack<UserControl> ListaUC;

        ConfrontoRepartiProvider provider = null;

        public event PropertyChangedEventHandler PropertyChanged;

        public Obvitix DatiGeneraliHotel { get; set; }

        Strutturericettive strutturafiltro;
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            // Changing the property reloads bridator meal arrangements, which the catering
            // sub-department list is built from.
            set
            {
                strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");

                // A null selection keeps the previous arrangement list.
                if (strutturafiltro != null)
                    ListaArrangiamenti = provider.CaricaArrangiamenti(StrutturaFiltro.IdAzienda.Value);
            }
        }

        ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set { listastrutture = value; OnPropertyChanged("ListaStrutture"); }
        }

        int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set { annocorrente = value; OnPropertyChanged("AnnoCorrente"); }
        }

        ObservableCollection<Reparti> listareparti;
        public ObservableCollection<Reparti> ListaReparti
        {
            get { return listareparti; }
            set { listareparti = value; OnPropertyChanged("ListaReparti"); }
        }

        Reparti repartofiltro;
        public Reparti RepartoFiltro
        {
            get { return repartofiltro; }
            set
            {
                repartofiltro = value;
                OnPropertyChanged("RepartoFiltro");
                // The checklist is rebuilt right after every change, so earlier ticks are lost.
                ImpostaSottoreparti();
            }
        }

        ObservableCollection<Model.Gruppimerce> listagruppimerce;
        public ObservableCollection<Model.Gruppimerce> ListaGruppiMerce
        {
            get { return listagruppimerce; }
            set { listagruppimerce = value; OnPropertyChanged("ListaGruppiMerce"); }
        }

        Model.Gruppimerce gruppimercefiltro;
        public Model.Gruppimerce GruppiMerceFiltro
        {
            get { return gruppimercefiltro; }
            set { gruppimercefiltro = value; OnPropertyChanged("GruppiMerceFiltro"); }
        }

        ObservableCollection<Arrangiamenti> listaarrangiamenti;
        public ObservableCollection<Arrangiamenti> ListaArrangiamenti
        {
            get { return listaarrangiamenti; }
            set { listaarrangiamenti = value; OnPropertyChanged("ListaArrangiamenti"); }
        }

        ObservableCollection<Model.Canali> listacanaliristorazione;
        public ObservableCollection<Model.Canali> ListaCanaliRistorazione
        {
            get { return listacanaliristorazione; }
            set { listacanaliristorazione = value; OnPropertyChanged("ListaCanaliRistorazione"); }
        }

        ObservableSottorepartiList listasottorepartigestionecombo;
        public ObservableSottorepartiList ListaSottorepartiGestioneCombo
        {
            get { return listasottorepartigestionecombo; }
            set { listasottorepartigestionecombo = value; OnPropertyChanged("ListaSottorepartiGestioneCombo"); }
        }

        public ConfrontoRepartiVVM(ConfrontoRepartiProvider provider)
        {
            this.provider = provider;

            DatiGeneraliHotel = VarieHotel.GetObviTix();
            // The working date's year becomes the newest of the five compared years.
            AnnoCorrente = DatiGeneraliHotel.DataLavoro.Year;

            ListaStrutture = this.provider.CaricaStrutture();
            // "TUTTE" is appended at the end, only when more than one structure exists, so index 0
            // stays the first loaded structure, which becomes the default.
            if (ListaStrutture.Count() > 1)
                ListaStrutture.Add(new Strutturericettive() { Id = 0, Descrizione = "TUTTE" });

            StrutturaFiltro = ListaStrutture[0];

            ListaReparti = this.provider.CaricaReparti();

            // Inserted in reverse so 99990 ends up first and 99991 second, ahead of the blank
            // entry the provider added.
            ListaReparti.Insert(0, new Reparti() { Id = 99991, Descrizione = "Presenze totali" });
            ListaReparti.Insert(0, new Reparti() { Id = 99990, Descrizione = "Tutti i reparti" });

            ListaCanaliRistorazione = this.provider.CaricaCanali();
            ListaGruppiMerce = this.provider.CaricaGruppimerce();
            // Defaults to "TUTTI", the provider's first entry.
            GruppiMerceFiltro = ListaGruppiMerce[0];

            // Must come last: ImpostaSottoreparti reads ListaArrangiamenti, filled by the
            // StrutturaFiltro setter, and ListaCanaliRistorazione, loaded just above.
            RepartoFiltro = ListaReparti[0];
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Leaves the list untouched when no department is chosen; for 99991 the new list stays
        /// empty.
        /// </summary>
        private void ImpostaSottoreparti()
        {
            if (RepartoFiltro == null)
                return;

            ListaSottorepartiGestioneCombo = new ObservableSottorepartiList();
            if (RepartoFiltro.Id != 99991)
            {
                if (RepartoFiltro.TipoProduzione == 1)
                {
                    // Con la tipologia di reparto RISTORAZIONE popoliamo i sottoreparti con gli arrangiamenti dell'azienda selezionata
                    foreach (Arrangiamenti a in ListaArrangiamenti)
                        ListaSottorepartiGestioneCombo.Add(new Sottoreparti { Id = a.Id, Descrizione = a.Codice + " " + a.Descrizione });
                }
                else
                {
                    // Con le altre tipologie popoliamo i sottoreparti con i canali di vendita
                    foreach (Canali c in ListaCanaliRistorazione)
                        ListaSottorepartiGestioneCombo.Add(new Sottoreparti { Id = c.Id, Descrizione = c.Descrizione });
                }
            }
        }

        /// <summary>
        /// Runs the queries synchronously under a wait cursor, then shows the report modally; the
        /// arrow cursor returns only after the dialog closes.
        /// </summary>
        internal void StampaRiassunto()
        {
            Mouse.OverrideCursor = Cursors.Wait;

            ObservableCollection<StampaDettaglio> sdList = new ObservableCollection<StampaDettaglio>();
            // Presenze
            if (RepartoFiltro.Id == 99991)
                sdList = provider.CaricaPresenze(StrutturaFiltro.Id, AnnoCorrente);
            else
                sdList = provider.CaricaDati(StrutturaFiltro.Id, AnnoCorrente, RepartoFiltro, ListaSottorepartiGestioneCombo, GruppiMerceFiltro);

            List<ParametriReport> listaParametri = new List<ParametriReport>();
            ParametriReport pr = new ParametriReport();
            pr.Nome = "Intestazione1";
            pr.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "Intestazione2";
            pr.Valore = "Confronto produzione reparto " + RepartoFiltro.Descrizione + " dall'anno " + AnnoCorrente.ToString("0000");
            // The sub-department text is added only when at least one item is ticked; ToString
            // prints the ticked descriptions.
            if (ListaSottorepartiGestioneCombo.Where(s => s.IsSelected).Count() != 0)
                pr.Valore += "   Sottoreparti: " + ListaSottorepartiGestioneCombo?.ToString();
            // Category text appears only when a specific category is chosen, not for "TUTTI".
            if (GruppiMerceFiltro.Id != 0)
                pr.Valore += "   Cat. merc.: " + GruppiMerceFiltro.Descrizione;
            listaParametri.Add(pr);

            // Anno1 to Anno5 label the columns of Valore1 to Valore5: a current year N gives N,
            // N-1, N-2, N-3 and N-4.
            pr = new ParametriReport();
            pr.Nome = "Anno1";
            pr.Valore = AnnoCorrente.ToString("0000");
            listaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "Anno2";
            pr.Valore = (AnnoCorrente - 1).ToString("0000");
            listaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "Anno3";
            pr.Valore = (AnnoCorrente - 2).ToString("0000");
            listaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "Anno4";
            pr.Valore = (AnnoCorrente - 3).ToString("0000");
            listaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "Anno5";
            pr.Valore = (AnnoCorrente - 4).ToString("0000");
            listaParametri.Add(pr);

            // Hands the rows and parameters to the report viewer with the ConfrontoReparti.rdlc
            // layout.
            ElsatixRepo rdlc = new ElsatixRepo("ConfrontoReparti", sdList, "ConfrontoReparti.rdlc", listaParametri);
            rdlc.ShowDialog();

            Mouse.OverrideCursor = Cursors.Arrow;
        }
    }
}
