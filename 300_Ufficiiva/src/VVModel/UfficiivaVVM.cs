/*
 * Loads all records once from the provider and serves a filtered view of them to the user control.
 * The control sets TipoFiltro or DescrizioneFiltro, then calls a FiltraPer method, which rebuilds
 * ListaUffivaVisual from the full ListaUffiva and returns it. ListaTipo holds the type choices as
 * code and description pairs, with a first entry whose null code means no type filter. Setting
 * either filter property raises PropertyChanged, but replacing ListaUffivaVisual does not.
 */
using System;
using System.Collections;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Xml.Linq;
using Ufficiiva.DataAccess;
using Ufficiiva.Model;

namespace Ufficiiva.VVModel
{
    public class UfficiivaVVM : INotifyPropertyChanged
    {
        private UfficiivaProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// This is the full list, read once in the constructor; Filtra copies from it and never
        /// modifies it.
        /// </summary>
        public ObservableCollection<Ufficifinanziari> ListaUffiva { get; private set; }
        /// <summary>
        /// This is null until Filtra first runs, and each call replaces it with a new collection,
        /// so holders of an old reference see no update.
        /// </summary>
        public ObservableCollection<Ufficifinanziari> ListaUffivaVisual { get; private set; }

        string tipofiltro;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipo { get; set; }

        public string TipoFiltro
        {
            get { return tipofiltro; }
            set { tipofiltro = value; OnPropertyChanged("TipoFiltro"); }
        }
        string descrizionefiltro;
        public string DescrizioneFiltro
        {
            get { return descrizionefiltro; }
            set { descrizionefiltro = value; OnPropertyChanged("DescrizioneFiltro"); }
        }

        public UfficiivaVVM(UfficiivaProvider provider)
        {
            this.provider = provider;

            ListaUffiva = this.provider.GetUffiva();

            ListaTipo = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            
            // When this entry is chosen, its null Codice makes TipoFiltro null, and Filtra treats
            // null like empty, so all types are shown.
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Tutti" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "U", Descrizione = "Ufficio unico delle entrate" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "R", Descrizione = "Registro" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "I", Descrizione = "Imposte dirette" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "V", Descrizione = "I.V.A." });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Ufficio provinciale del territorio" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "K", Descrizione = "Centro di servizio" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Erariale" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Sezione staccata demanio" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Conservatoria" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "Uffico del demanio" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "X", Descrizione = "Sezione staccata territorio" });

            TipoFiltro = string.Empty;
            DescrizioneFiltro = string.Empty;
        }

        /// <summary>
        /// All three FiltraPer methods run the same Filtra, so each applies both current filters
        /// and returns the new ListaUffivaVisual.
        /// </summary>
        public IEnumerable FiltraPerAnno()
        {
            Filtra();
            return ListaUffivaVisual;
        }

        public IEnumerable FiltraPerSettore()
        {
            Filtra();
            return ListaUffivaVisual;
        }

        public IEnumerable FiltraPerDescrizione()
        {
            Filtra();
            return ListaUffivaVisual;
        }

        public void Filtra()
        {
            // Starting from a copy keeps the filtering below from changing ListaUffiva.
            ObservableCollection<Ufficifinanziari> listaProcedimentiVisual = new ObservableCollection<Ufficifinanziari>(ListaUffiva);
            ListaUffivaVisual = new ObservableCollection<Ufficifinanziari>();

            // Tipo must match exactly and is case-sensitive; for example, TipoFiltro "V" keeps
            // only records whose Tipo is "V".
            if (!string.IsNullOrEmpty(TipoFiltro)) listaProcedimentiVisual = new ObservableCollection<Ufficifinanziari>(listaProcedimentiVisual.Where(x => x.Tipo == TipoFiltro));

            if (!string.IsNullOrEmpty(DescrizioneFiltro))
            {
                foreach (var proc in listaProcedimentiVisual)
                {
                    // ToUpper on both sides makes this a case-insensitive substring match:
                    // DescrizioneFiltro "rom" keeps a Denominazione containing "ROM", "Rom" or
                    // "rom".
                    if (proc.Denominazione.ToUpper().Contains(DescrizioneFiltro.ToUpper())) ListaUffivaVisual.Add(proc);
                }
            }
            else
            {
                // With no description filter, the type-filtered copy itself becomes the visible
                // list.
                ListaUffivaVisual = listaProcedimentiVisual;
            }
        }

        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

    }
}
