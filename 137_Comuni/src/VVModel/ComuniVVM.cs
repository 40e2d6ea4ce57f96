/*
 * Holds the lists for the page and rebuilds ListaComuni through a ComuniProvider. The constructor
 * loads towns, provinces and regions once. After that, the filter methods replace ListaComuni with
 * a new collection, and its setter raises PropertyChanged so bindings pick up the replacement.
 * RegioneFiltro, ProvinciaFiltro and StringaVaiA have to be set before the filter and search
 * methods that read them are called.
 */
using Comuni.DataAccess;
using Comuni.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;

namespace Comuni.VVModel
{
    public class ComuniVVM : INotifyPropertyChanged
    {
        private ComuniProvider provider;
        private bool swfiltroattivi;
        private ObservableCollection<Model.Comuni> listaComuni = null;

        public event PropertyChangedEventHandler PropertyChanged;

        public List<Regioni> ListaRegioni { get; private set; }
        public List<Province> ListaProvince { get; private set; }

        public ObservableCollection<Model.Comuni> ListaComuni
        {
            get { return listaComuni; }
            set
            {
                listaComuni = value;
                // Each filter assigns a new collection rather than editing the old one, so this
                // notification is what refreshes the bound list.
                OnPropertyChanged("ListaComuni");
            }
        }

        public string StringaVaiA { get; set; }

        public bool swFiltroAttivi
        {
            get { return swfiltroattivi; }
            set
            {
                swfiltroattivi = value;
                OnPropertyChanged("swFiltroAttivi");
            }
        }

        /// <summary>
        /// These are plain fields with no change notification; UCComuni assigns them before calling
        /// the filter methods.
        /// </summary>
        public Regioni RegioneFiltro = null;
        public Province ProvinciaFiltro = null;

        public ComuniVVM(ComuniProvider provider)
        {
            this.provider = provider;
            ListaComuni = this.provider.GetComuni();
            ListaProvince = this.provider.GetProvince();
            ListaRegioni = this.provider.GetRegioni();
        }

        public void FiltraPerRegione()
        {
            // A null region or Id 0 means no region filter, so the provider is asked for all
            // towns.
            if (RegioneFiltro != null && RegioneFiltro.Id != 0)
                ListaComuni = new ObservableCollection<Model.Comuni>(provider.GetComuni(RegioneFiltro, swFiltroAttivi));
            else
                ListaComuni = new ObservableCollection<Model.Comuni>(provider.GetComuni(swFiltroAttivi));
        }

        public void FiltraPerProvincia()
        {
            // Province takes precedence over region. For example, province Id 0 with region Id 3
            // filters by the region, and both at 0 loads everything.
            if (ProvinciaFiltro != null && ProvinciaFiltro.Id != 0)
                ListaComuni = new ObservableCollection<Model.Comuni>(provider.GetComuni(ProvinciaFiltro, swFiltroAttivi));
            else if (RegioneFiltro != null && RegioneFiltro.Id != 0)
                ListaComuni = new ObservableCollection<Model.Comuni>(provider.GetComuni(RegioneFiltro, swFiltroAttivi));
            else
                ListaComuni = new ObservableCollection<Model.Comuni>(provider.GetComuni(swFiltroAttivi));
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        internal Model.Comuni GetComune()
        {
            // Searches only the list currently shown, by case-insensitive prefix: "ab" matches
            // "Abc". It returns null when no town matches.
            return ListaComuni.FirstOrDefault(c => c.Descrizione.ToUpper().StartsWith(StringaVaiA.ToUpper()));
        }

        internal void FiltraComuni()
        {
            // Replaces the list with the provider's text search, which also honours
            // swFiltroAttivi.
            ListaComuni = new ObservableCollection<Model.Comuni>(provider.GetComuniFiltrati(StringaVaiA, swFiltroAttivi));
        }

        internal void AggiornaComuni()
        {
            provider.AggiornaComuni();
        }
    }
}
