using Province.DataAccess;
using Province.Model;
using System.Collections;
using System.Collections.Generic;

namespace Province.VVModel
{
    /// <summary>
    /// Modello di presentazione (ProvinceVVM - Province View-Viewmodel)
    /// </summary>
    public class ProvinceVVM
    {
        private ProvinceProvider provider;

        /// <summary>
        /// Bridator first item is an empty region with Id 0, standing for no filter.
        /// </summary>
        public List<Regioni> ListaRegioni { get; private set; }
        public System.Collections.ObjectModel.ObservableCollection<Model.Province> ListaProvince { get; private set; }
        public Regioni RegioneFiltro = null;

        public ProvinceVVM(ProvinceProvider provider)
        {
            this.provider = provider;
            ListaProvince = this.provider.GetProvince();
            ListaRegioni = this.provider.GetRegioni();
        }

        /// <summary>
        /// A null filter or one with Id 0 (the blank first entry in ListaRegioni) returns all
        /// provinces, otherwise only those of that region.
        /// </summary>
        public IEnumerable FiltraPerRegione()
        {
            if (RegioneFiltro != null && RegioneFiltro.Id != 0) return provider.GetProvince(RegioneFiltro);
            else return provider.GetProvince() as IEnumerable;
        }
    }
}
