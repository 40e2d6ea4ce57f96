/*
 * Exposes the provider's year list and the contribution entry for the selected year to the view.
 * Setting AnnoCorrente raises its notification and then calls CaricaContributo, which replaces
 * ItemCorrente with the provider's cached lookup. The constructor fills Anni first and then
 * selects the current calendar year. If no row exists for a year, ItemCorrente becomes null.
 */
using ContributiDomestici.DataAccess;
using ContributiDomestici.Model;
using Libreria;
using System;
using System.Collections.Generic;

namespace ContributiDomestici.VVModel
{
    public class ContributiDomesticiVVM:ZENRELORModel
    {
        public int AnnoCorrente
        {
            get => annocorrente;
            set
            {
                annocorrente = value;
                OnPropertyChanged(nameof(AnnoCorrente));
                // Every change of year, including the one made in the constructor, reloads
                // ItemCorrente at once.
                CaricaContributo();
            }
        }

        public List<int> Anni
        {
            get => anni;
            set
            {
                anni = value;
                OnPropertyChanged(nameof(Anni));
            }
        }

        public Model.ContributiDomestici ItemCorrente
        {
            get => itemcorrente;
            set
            {
                itemcorrente = value;
                OnPropertyChanged(nameof(ItemCorrente));
            }
        }

        private int annocorrente = 0;
        private List<int> anni = null;
        private Model.ContributiDomestici itemcorrente = null;
        private ContributiDomesticiProvider provider = null;

        public ContributiDomesticiVVM(ContributiDomesticiProvider provider)
        {
            this.provider = provider;

            // Anni refers to the same list instance as the provider's ListaAnni.
            Anni = this.provider.ListaAnni;
            AnnoCorrente = DateTime.Now.Year;

            CaricaContributo();
        }

        public void CaricaContributo()
        {
            // This reads the provider's in-memory snapshot, not the database.
            ItemCorrente = provider.GetContributi(AnnoCorrente);
        }

        internal void Esci()
        {
            // Closes the page registered under the key "ContributiDomestici" through InfoGlobali.
            InfoGlobali.ChiudiPagina("ContributiDomestici");
        }
    }
}
