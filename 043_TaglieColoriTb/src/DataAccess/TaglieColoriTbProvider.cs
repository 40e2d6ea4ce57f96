/*
 * Reads and writes rows of the tagliecoloritb and tagliecoloriraggruppamenti tables through
 * LibreriaDBContext, copying each entity into or out of the observable model classes bound by the
 * UI. Every method opens its own context in a using block, so no state is shared between calls and
 * loaded entities live only until that method's save. Loads build and return a fresh
 * ObservableCollection. Updates and deletes find rows by Id, copy fields across, and return
 * whatever GestioneDB.Salvadati reports for that context.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using TaglieColoriTb.Model;

namespace TaglieColoriTb.DataAccess
{
    public class TaglieColoriTbProvider
    {
        /// <summary>
        /// Keeps only rows whose Tipo equals filtro.Codice and orders them by Codice, so
        /// filtro.Codice "T" yields only rows with Tipo "T". When nothing matches, the result is an
        /// empty collection rather than null.
        /// </summary>
        public ObservableCollection<Model.TaglieColoriTb> GetTaglieColoriTb(Tabelle filtro)
        {
            ObservableCollection<Model.TaglieColoriTb> rawview = new ObservableCollection<Model.TaglieColoriTb>();
            rawview.Clear();
            Model.TaglieColoriTb temp;
            using (var ctx = new LibreriaDBContext())
            {
                // ToList runs the query while the context is still open. The loop then copies each
                // entity into a new model object, so the returned items do not depend on the
                // context that is disposed afterwards.
                List<tagliecoloritb> querytot = ctx.tagliecoloritb.Where(x => x.Tipo == filtro.Codice).OrderBy(o => o.Codice).ToList();
                foreach (tagliecoloritb item in querytot)
                {
                    temp = new Model.TaglieColoriTb();
                    temp.Id = item.Id;
                    temp.Tipo = item.Tipo;
                    temp.Codice = item.Codice;
                    temp.Descrizione = item.Descrizione;
                    temp.CodiceAlternativo1 = item.CodiceAlternativo1;
                    temp.CodiceAlternativo2 = item.CodiceAlternativo2;
                    temp.PrefissoBarCodeTaglieColori = item.PrefissoBarCodeTaglieColori;
                    temp.IdVariante = item.IdVariante;
                    rawview.Add(temp);
                }
            }
            return rawview;
        }

        /// <summary>
        /// The caller's nuovo flag alone decides between inserting a new entity and updating the
        /// row with the same Id. Unlike AggiornaRaggr, Id is not used to make that choice.
        /// </summary>
        public bool Aggiorna(Model.TaglieColoriTb itemdarec, bool nuovo)
        {
            using (var ctx = new LibreriaDBContext())
            {
                tagliecoloritb olditem = null;
                if (nuovo == true)
                    olditem = new tagliecoloritb();
                else
                    olditem = ctx.tagliecoloritb.FirstOrDefault(x => x.Id == itemdarec.Id);
                olditem.Tipo = itemdarec.Tipo;
                olditem.Codice = itemdarec.Codice;
                olditem.Descrizione = itemdarec.Descrizione;
                // For Tipo "T" the stored Descrizione is overwritten with Codice. A row saved with
                // Codice "42" and Descrizione "quarantadue" is therefore stored with Descrizione
                // "42"; any other Tipo keeps the given description.
                if (itemdarec.Tipo == "T")
                    olditem.Descrizione = itemdarec.Codice;
                olditem.CodiceAlternativo1 = itemdarec.CodiceAlternativo1;
                olditem.CodiceAlternativo2 = itemdarec.CodiceAlternativo2;
                olditem.PrefissoBarCodeTaglieColori = itemdarec.PrefissoBarCodeTaglieColori;
                olditem.IdVariante = itemdarec.IdVariante;
                // Only a new entity needs Add. An existing one was loaded by this same context, so
                // its changed properties are tracked and written by the save.
                if (nuovo == true)
                    ctx.tagliecoloritb.Add(olditem);
                // The boolean from Salvadati is returned unchanged as this method's result.
                var res = GestioneDB.Salvadati(ctx);
                return res;
            }
        }

        /// <summary>
        /// Deletes by Id. When no row matches, nothing is removed, but Salvadati is still called on
        /// the unchanged context and its result is returned.
        /// </summary>
        public bool Cancella(Model.TaglieColoriTb itemdacanc)
        {
            using (var ctx = new LibreriaDBContext())
            {
                tagliecoloritb olditem = ctx.tagliecoloritb.FirstOrDefault(x => x.Id == itemdacanc.Id);
                if (olditem != null)
                    ctx.tagliecoloritb.Remove(olditem);
                var res = GestioneDB.Salvadati(ctx);
                return res;
            }
        }
        /// <summary>
        /// Returns the grouping rows whose IdTaglieColoriTb equals Id. Each is joined to the
        /// tagliecoloritb row whose Id equals its CodiceTaglieColoriTb, so the result carries that
        /// row's Codice and Descrizione. Because the join is inner, a grouping whose
        /// CodiceTaglieColoriTb matches no row is left out.
        /// </summary>
        internal ObservableCollection<TaglieColoriRaggruppamenti> GetRaggruppamenti(int Id)
        {
            ObservableCollection<TaglieColoriRaggruppamenti> rawview = new ObservableCollection<TaglieColoriRaggruppamenti>();
            using (var ctx = new LibreriaDBContext())
            {
                var querytot = (from Tragg in ctx.tagliecoloriraggruppamenti
                                join Ttab in ctx.tagliecoloritb
                                on Tragg.CodiceTaglieColoriTb equals Ttab.Id
                                where Tragg.IdTaglieColoriTb == Id
                                select new { Ragg = Tragg, tabella = Ttab }).ToList();

                foreach (var item in querytot)
                {
                    TaglieColoriRaggruppamenti temp = new TaglieColoriRaggruppamenti();
                    temp.Id = item.Ragg.Id;
                    temp.IdTaglieColoriTb = item.Ragg.IdTaglieColoriTb;
                    temp.CodiceTaglieColoriTb = item.Ragg.CodiceTaglieColoriTb;
                    temp.Codice = item.tabella.Codice;
                    temp.Descrizione = item.tabella.Descrizione;
                    rawview.Add(temp);
                }
            }

            return rawview;
        }

        /// <summary>
        /// Here Id decides the path: 0 means a new grouping row, and any other value updates the
        /// existing one. Only the two link columns are written. Codice and Descrizione are display
        /// copies taken from the joined row and are not stored.
        /// </summary>
        internal bool AggiornaRaggr(TaglieColoriRaggruppamenti itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                tagliecoloriraggruppamenti olditem = null;
                if (itemdarec.Id == 0)
                    olditem = new tagliecoloriraggruppamenti();
                else
                    olditem = ctx.tagliecoloriraggruppamenti.FirstOrDefault(x => x.Id == itemdarec.Id);
                olditem.IdTaglieColoriTb = itemdarec.IdTaglieColoriTb;
                olditem.CodiceTaglieColoriTb = itemdarec.CodiceTaglieColoriTb;
                if (itemdarec.Id == 0)
                    ctx.tagliecoloriraggruppamenti.Add(olditem);
                var res = GestioneDB.Salvadati(ctx);
                return res;
            }
        }

        /// <summary>
        /// Same pattern as Cancella: a missing Id removes nothing, but the save still runs and its
        /// result is returned.
        /// </summary>
        internal bool CancellaRaggr(TaglieColoriRaggruppamenti itemdacanc)
        {
            using (var ctx = new LibreriaDBContext())
            {
                tagliecoloriraggruppamenti olditem = ctx.tagliecoloriraggruppamenti.FirstOrDefault(x => x.Id == itemdacanc.Id);
                if (olditem != null)
                    ctx.tagliecoloriraggruppamenti.Remove(olditem);
                var res = GestioneDB.Salvadati(ctx);
                return res;
            }
        }
    }
}
