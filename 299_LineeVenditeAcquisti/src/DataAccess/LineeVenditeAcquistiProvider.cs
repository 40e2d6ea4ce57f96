/*
 * Moves sales/purchase line records between the database and the page's model objects. Each method
 * opens its own LibreriaDBContext and disposes it before returning, so every object handed back is
 * a new object rather than a tracked entity. Reads copy each column of every row into a new
 * Lineavenditeacquisti or Tabelle. Aggiorna copies the same columns back onto a new or looked-up
 * row and saves it, while Cancella removes a row found by Id. Both writes report success through
 * the boolean from GestioneDB.Salvadati.
 */
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;
using LineeVenditeAcquisti.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace LineeVenditeAcquisti.DataAccess
{
    public class LineeVenditeAcquistiProvider
    {
        public LineeVenditeAcquistiProvider()
        {
        }

        private void CaricaDati()
        {
        }

        /// <summary>
        /// Builds the VAT code choices as Codice/Descrizione pairs from every codiciiva row, and
        /// returns them sorted by description.
        /// </summary>
        internal ObservableCollection<Tabelle> GetCodiciIva()
        {
            ObservableCollection<Tabelle> listaover = new ObservableCollection<Tabelle>();

            Tabelle itemtab;
            using (Libreria.DataContext.LibreriaDBContext ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.codiciiva item in ctx.codiciiva)
                {
                    itemtab = new Tabelle();
                    itemtab.Codice = item.Codice;
                    itemtab.Descrizione = item.Descrizione;
                    listaover.Add(itemtab);
                }
            }

            // Sorting happens in memory after the context is closed, and the result goes into a
            // new collection. For example, descriptions "Zero" and "Esente" come back as "Esente",
            // then "Zero".
            ObservableCollection<Tabelle> listaord = new ObservableCollection<Tabelle>(listaover.OrderBy(o => o.Descrizione));

            return listaord;
        }

        /// <summary>
        /// Returns one model object for each lineavenditeacquisti row with all fields copied. No
        /// ordering is applied, so rows arrive in the order the context enumerates them.
        /// </summary>
        internal ObservableCollection<Lineavenditeacquisti> Getlnvenditeacquisti()
        {
            ObservableCollection<Lineavenditeacquisti> lista = new ObservableCollection<Lineavenditeacquisti>();

            using (Libreria.DataContext.LibreriaDBContext ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.lineavenditeacquisti item in ctx.lineavenditeacquisti)
                {
                    Lineavenditeacquisti itemfp = new Lineavenditeacquisti();

                    itemfp.Id = item.Id;
                    itemfp.Descrizione = item.Descrizione;
                    itemfp.TipoLinea = item.TipoLinea;
                    itemfp.IdIvaArt15 = item.IdIvaArt15;
                    itemfp.IdIvaArrotondamenti = item.IdIvaArrotondamenti;
                    itemfp.scIdArrotondamenti = item.scIdArrotondamenti;
                    itemfp.scIdMerci = item.scIdMerci;
                    itemfp.scIdOmaggio = item.scIdOmaggio;
                    itemfp.scIdSconti = item.scIdSconti;
                    itemfp.scIdCassa = item.scIdCassa;
                    itemfp.scIdSpeseImponibili = item.scIdSpeseImponibili;
                    itemfp.scIdSpeseIncasso = item.scIdSpeseIncasso;
                    itemfp.scIdSpeseEsenti = item.scIdSpeseEsenti;
                    itemfp.scIdSpeseTrasporto = item.scIdSpeseTrasporto;
                    itemfp.scIdSpeseImballo = item.scIdSpeseImballo;

                    lista.Add(itemfp);
                }
            }
            return lista;
        }

        //Aggiorna il DB con il nuovo record oppure modifica quello esistente

        public bool Aggiorna(Lineavenditeacquisti itemdarec, bool nuovo)
        {
            using (Libreria.DataContext.LibreriaDBContext ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.lineavenditeacquisti itemdacanc = null;

                // With nuovo true a fresh entity is built. Otherwise the stored row with the same
                // Id is fetched and edited in place, so the save becomes an update of that row.
                if (nuovo)
                {
                    //istanzia il nuovo item
                    itemdacanc = new Libreria.Model.lineavenditeacquisti();
                }
                else
                {
                    //recupera l'elemento da aggiornare
                    itemdacanc = ctx.lineavenditeacquisti.FirstOrDefault(z => z.Id == itemdarec.Id);
                }
                //mette i dati modificati nell'item da Aggiornare
                itemdacanc.Id = itemdarec.Id;
                // Every column is overwritten from itemdarec, so a field that is null there is
                // written as null in the stored row.
                itemdacanc.Descrizione = itemdarec.Descrizione;
                itemdacanc.TipoLinea = itemdarec.TipoLinea;
                itemdacanc.IdIvaArt15 = itemdarec.IdIvaArt15;
                itemdacanc.IdIvaArrotondamenti = itemdarec.IdIvaArrotondamenti;
                itemdacanc.scIdArrotondamenti = itemdarec.scIdArrotondamenti;
                itemdacanc.scIdMerci = itemdarec.scIdMerci;
                itemdacanc.scIdOmaggio = itemdarec.scIdOmaggio;
                itemdacanc.scIdSconti = itemdarec.scIdSconti;
                itemdacanc.scIdCassa = itemdarec.scIdCassa;
                itemdacanc.scIdSpeseImponibili = itemdarec.scIdSpeseImponibili;
                itemdacanc.scIdSpeseIncasso = itemdarec.scIdSpeseIncasso;
                itemdacanc.scIdSpeseEsenti = itemdarec.scIdSpeseEsenti;
                itemdacanc.scIdSpeseTrasporto = itemdarec.scIdSpeseTrasporto;
                itemdacanc.scIdSpeseImballo = itemdarec.scIdSpeseImballo;

                //se è un nuovo record lo aggiunge alla lista
                if (nuovo) ctx.lineavenditeacquisti.Add(itemdacanc);

                // Salvadati receives the context holding the pending insert or edit, and its
                // boolean is returned unchanged to the caller. On false, nothing is copied back
                // into itemdarec.
                bool risp = GestioneDB.Salvadati(ctx);
                //aggiorna l'id nello stesso item utilizzato nella gestione
                if (risp == true)
                {
                    // When the key is still 0 after the save, the entity is removed and added
                    // again, with a SaveChanges after each step, before its Id is copied back.
                    if (itemdacanc.Id == 0)
                    {
                        ctx.lineavenditeacquisti.Remove(itemdacanc);
                        ctx.SaveChanges();
                        ctx.lineavenditeacquisti.Add(itemdacanc);
                        ctx.SaveChanges();
                    }
                    itemdarec.Id = itemdacanc.Id;
                }
                return risp;
            }
        }

        /// <summary>
        /// Deletes the stored row whose Id matches. When no row matches, nothing is removed, but
        /// Salvadati is still called and its result is returned.
        /// </summary>
        public bool Cancella(Lineavenditeacquisti itemdacanc)
        {
            using (Libreria.DataContext.LibreriaDBContext ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                //recupera l'elemento da cancellare
                Libreria.Model.lineavenditeacquisti itemela = ctx.lineavenditeacquisti.FirstOrDefault(z => z.Id == itemdacanc.Id);

                if (itemela != null) ctx.lineavenditeacquisti.Remove(itemela);

                return GestioneDB.Salvadati(ctx);
            }
        }
    }
}
