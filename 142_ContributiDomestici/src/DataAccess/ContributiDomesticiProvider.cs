/*
 * Reads every contributions row from LibreriaFilesContext once, in the constructor, and keeps two
 * in-memory results: the distinct years and a collection of model copies. The context is disposed
 * when the using block ends, so GetContributi answers year lookups from that snapshot without
 * touching the database again. Changes made to the data source later are seen only by a new
 * provider.
 */
using ContributiDomestici.Model;
using Libreria.DataContext;
using System.Collections.Generic;
using System.Linq;

namespace ContributiDomestici.DataAccess
{
    public class ContributiDomesticiProvider
    {
        public List<int> ListaAnni
        {
            get => listaanni;
            set
            {
                listaanni = value;
            }
        }

        private List<int> listaanni = new List<int>();
        private System.Collections.ObjectModel.ObservableCollection<ContributiDomestici.Model.ContributiDomestici> listacontributi = null;

        public ContributiDomesticiProvider()
        {
            using(LibreriaFilesContext context = new LibreriaFilesContext())
            {
                // Duplicate rows for one year give a single entry. No sort is applied, so the
                // years keep the order the query returns.
                ListaAnni = context.contributidomestici.Select(x => x.Anno).Distinct().ToList();
                listacontributi = new System.Collections.ObjectModel.ObservableCollection<ContributiDomestici.Model.ContributiDomestici>();
                // The table is enumerated a second time here. Each row is copied into a new model
                // object, so the collection holds these copies and not the context's own entities.
                foreach(var dati in context.contributidomestici)
                {
                    Model.ContributiDomestici c = new ContributiDomestici.Model.ContributiDomestici()
                    {
                        Anno = dati.Anno,
                        QuotaAzienda1 = dati.QuotaAzienda1,
                        QuotaAzienda2 = dati.QuotaAzienda2,
                        QuotaAzienda24 = dati.QuotaAzienda24,
                        QuotaAzienda3 = dati.QuotaAzienda3,
                        QuotaCuaf1 = dati.QuotaCuaf1,
                        QuotaCuaf2 = dati.QuotaCuaf2,
                        QuotaCuaf24 = dati.QuotaCuaf24,
                        QuotaCuaf3 = dati.QuotaCuaf3,
                        QuotaDipendente1 = dati.QuotaDipendente1,
                        QuotaDipendente2 = dati.QuotaDipendente2,
                        QuotaDipendente24 = dati.QuotaDipendente24,
                        QuotaDipendente3 = dati.QuotaDipendente3,
                        ValoreOrario1 = dati.ValoreOrario1,
                        ValoreOrario2 = dati.ValoreOrario2,
                        ValoreOrario3 = dati.ValoreOrario3,
                        QuotaTD1 = dati.QuotaTD1,
                        QuotaTD2 = dati.QuotaTD2,
                        QuotaTD3 = dati.QuotaTD3,
                        QuotaTD4 = dati.QuotaTD4
                    };
                    listacontributi.Add(c);
                }
            }
        }

        //VV METODI
        public ContributiDomestici.Model.ContributiDomestici GetContributi(int anno)
        {
            // If several rows share a year, the first one in collection order wins. An unknown
            // year gives null, which the view model stores as ItemCorrente.
            var risultato = listacontributi.FirstOrDefault(x => x.Anno == anno);
            if (risultato == null)
                return null;
            return risultato;
        }
    }
 }
