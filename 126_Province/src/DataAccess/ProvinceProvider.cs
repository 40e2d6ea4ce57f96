/*
 * Reads regions and provinces from LibreriaFilesContext and copies them into Province.Model
 * objects for the UI. The constructor loads the region list once, with an empty placeholder first.
 * GetProvince uses that list to fill in each province's region name and reloads provinces from the
 * database on every call. The overload that takes a region reloads everything, then keeps only
 * that region's provinces.
 */
using System.Linq;
using auto = Libreria.Model; //Libreria automatica dove è presente la tabella province presa dal database, classe province -> minuscola
using model = Province.Model; //Modello Province (C# Entity)
using System.Collections;
using System.Collections.Generic;
using Libreria.DataContext;
using System.Windows.Controls;

namespace Province.DataAccess
{
    public class ProvinceProvider
    {
        /// <summary>
        /// Holds the collection returned by the last GetProvince call. Each new call empties that
        /// same instance before building a new one.
        /// </summary>
        System.Collections.ObjectModel.ObservableCollection<model.Province> listaProvince = new System.Collections.ObjectModel.ObservableCollection<model.Province>();
        System.Collections.Generic.List<model.Regioni> listaRegioni = new System.Collections.Generic.List<model.Regioni>();

        public ProvinceProvider()
        {
            listaRegioni.Clear();
            model.Regioni reg = new model.Regioni();
            // Placeholder with Id 0 and no description, kept first so the region selector can
            // offer no filter.
            listaRegioni.Add(reg);
            using (var ctx = new LibreriaFilesContext())
            {
                foreach (var item in ctx.regioni)
                {
                    reg = new model.Regioni();
                    reg.Id = item.Id;
                    reg.Descrizione = item.Descrizione;
                    listaRegioni.Add(reg);
                }
            }
        }

        public System.Collections.ObjectModel.ObservableCollection<model.Province> GetProvince()
        {
            listaProvince.Clear();
            using (var ctx = new LibreriaFilesContext())
            {
                foreach (var item in ctx.province)
                {
                    model.Province pro = new model.Province();
                    pro.Id = item.Id;
                    pro.Descrizione = item.Descrizione;
                    pro.IdRegione = item.IdRegioni;
                    pro.CodiceIstat = item.CodiceIstat;
                    pro.CodiceAuto = item.CodiceAuto;
                    // A province whose IdRegioni is 0 matches the placeholder and gets a null
                    // Regione.
                    pro.Regione = listaRegioni.FirstOrDefault(z => z.Id == item.IdRegioni).Descrizione;
                    listaProvince.Add(pro);
                }
            }
            // Sorts by region name, then by province name.
            listaProvince = new System.Collections.ObjectModel.ObservableCollection<model.Province>(listaProvince.OrderBy(pro => pro.Regione).ThenBy(pro => pro.Descrizione));
            return listaProvince;
        }

        public List<model.Regioni> GetRegioni()
        {
            return listaRegioni;
        }

        internal IEnumerable GetProvince(model.Regioni regione)
        {
            listaProvince = new System.Collections.ObjectModel.ObservableCollection<model.Province>(GetProvince().Where(pro => pro.IdRegione == regione.Id));
            return listaProvince;
        }
    }
}
