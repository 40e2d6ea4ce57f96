/*
 * Moves payment-type records (tipiincassi) between the database context and a model collection for
 * the UI: it loads them, saves them, deletes them and merges one into another. Each public method
 * opens its own LibreriaDBContext, so no entity tracking carries over from one call to the next.
 * GetTipiIncasso refills a single shared ObservableCollection, copying properties with
 * GestioneDB.CopiaProprieta and reducing the linked ledger account to its Id. Aggiorna and
 * Cancella return the result of GestioneDB.Salvadati, while Accorpa points the referencing rows in
 * the listed tables at another payment type before removing the old one.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using TipiIncasso.Model;
using Microsoft.EntityFrameworkCore;
using System.Linq;
namespace TipiIncasso.DataAccess
{
    public class TipiIncassoProvider
    {
        /// <summary>
        /// Every GetTipiIncasso call returns this same instance and refills it in place, so
        /// anything bound to it sees the reload without rebinding. A caller holding an earlier
        /// reference sees that collection cleared and refilled.
        /// </summary>
        private ObservableCollection<Model.Tipiincassi> listaTipiIncasso = new ObservableCollection<Model.Tipiincassi>();
        public TipiIncassoProvider()
        {
        }
        /// <summary>
        /// Clears the list first so that a reload replaces the rows instead of appending
        /// duplicates. Only GetTipiIncasso calls this.
        /// </summary>
        private void CaricaDati()
        {
            listaTipiIncasso.Clear();

            // Each call opens bridator own context, so entities loaded here are not tracked by later
            // updates or deletes.
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                // The ledger account is included so bridator Id can be read without a second query per
                // row.
                foreach (Libreria.Model.tipiincassi itemtipoincasso in datacontext.tipiincassi.Include("schedecontabili"))
                {
                    TipiIncasso.Model.Tipiincassi itemdatadaprov = new Model.Tipiincassi();
                    GestioneDB.CopiaProprieta(itemtipoincasso, itemdatadaprov);
                    // A type with no linked ledger account leaves SottocontoContabile at the
                    // model's default value.
                    if (itemtipoincasso.schedecontabili != null)
                        itemdatadaprov.SottocontoContabile = itemtipoincasso.schedecontabili.Id;
                    listaTipiIncasso.Add(itemdatadaprov);
                }
            }
        }

        public ObservableCollection<Model.Tipiincassi> GetTipiIncasso()
        {
            // The database is queried again on every call, so the returned collection reflects the
            // current stored state.
            CaricaDati();
            return listaTipiIncasso;
        }

        /// <summary>
        /// Inserts a new row when nuovo is true; otherwise it loads the row by Id and overwrites
        /// its properties from itemdarec. After a successful save, the Id is written back into
        /// itemdarec.
        /// </summary>
        public bool Aggiorna(Model.Tipiincassi itemdarec, bool nuovo)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                Libreria.Model.tipiincassi itemdaaggiornare = null;

                if (nuovo)
                    itemdaaggiornare = new tipiincassi();
                else
                    itemdaaggiornare = datacontext.tipiincassi.FirstOrDefault(z => z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, itemdaaggiornare);

                // Treats 0 and null the same way, as "no account". For example, 0 clears the
                // foreign key, while 12 looks up account 12 and attaches it through the navigation
                // property.
                if (itemdarec.SottocontoContabile == 0 || itemdarec.SottocontoContabile == null)
                    itemdaaggiornare.SottocontoContabile = null;
                else
                    itemdaaggiornare.schedecontabili = datacontext.schedecontabili.FirstOrDefault(x => x.Id == itemdarec.SottocontoContabile);

                // Only a new entity needs Add. An existing one was loaded by query into this
                // context, so it is already tracked and its changed properties are saved.
                if (nuovo)
                    datacontext.tipiincassi.Add(itemdaaggiornare);

                bool ret = GestioneDB.Salvadati(datacontext);
                // The Id is read after the save because the key of a new row is only assigned
                // during that save.
                if (ret)
                    itemdarec.Id = itemdaaggiornare.Id;
                return ret;

            }
        }

        public bool Cancella(Model.Tipiincassi itemdacanc)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                Libreria.Model.tipiincassi itemdacancprov = datacontext.tipiincassi.FirstOrDefault(z => z.Id == itemdacanc.Id);
                // A method already gone is not an error; the save still runs and bridator result is
                // returned.
                if (itemdacancprov != null)
                {
                    datacontext.Remove(itemdacancprov);
                }

                return GestioneDB.Salvadati(datacontext);
            }
        }

        /// <summary>
        /// First throws InvalidOperationException if idelementodaaccorpare does not exist. The
        /// references are saved in one SaveChanges and the row is removed in a second, so if the
        /// removal fails, the moved references stay moved.
        /// </summary>
        internal void Accorpa(int idelementodaaccorpare, int idelementonuovo)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                Libreria.Model.tipiincassi itemdaaccorpare = datacontext.tipiincassi.First(x => x.Id == idelementodaaccorpare);

                // Each query is enumerated by its foreach, which brings the rows into this
                // context's tracking. Changing IdTipoIncasso then marks them as modified for the
                // first save.
                IQueryable<Libreria.Model.anagrafica> giaaccorpate = datacontext.anagrafica.Where(tanagra => tanagra.IdTipoIncasso == idelementodaaccorpare);
                foreach (Libreria.Model.anagrafica itemtempoaccorpato in giaaccorpate)
                {
                    itemtempoaccorpato.IdTipoIncasso = idelementonuovo;
                }

                IQueryable<Libreria.Model.cassaincassi> oggcassa = datacontext.cassaincassi.Where(tcassainc => tcassainc.IdTipoIncasso == idelementodaaccorpare);
                foreach (Libreria.Model.cassaincassi itemtempoaccorpato in oggcassa)
                {
                    itemtempoaccorpato.IdTipoIncasso = idelementonuovo;
                }

                IQueryable<Libreria.Model.raccordihotelmovimenti> oraccordi = datacontext.raccordihotelmovimenti.Where(traccordi => traccordi.IdTipoIncasso == idelementodaaccorpare);
                foreach (Libreria.Model.raccordihotelmovimenti itemtempoaccorpato in oraccordi)
                {
                    itemtempoaccorpato.IdTipoIncasso =idelementonuovo;
                }

                IQueryable<Libreria.Model.prenotazioni> opren = datacontext.prenotazioni.Where(tpren => tpren.IdTipoIncasso == idelementodaaccorpare);
                foreach (Libreria.Model.prenotazioni itemtempoaccorpato in opren)
                {
                    itemtempoaccorpato.IdTipoIncasso = idelementonuovo;
                }

                // Customer and supplier rows refer to the payment type through htlIdTipiIncassi
                // instead of IdTipoIncasso.
                IQueryable<Libreria.Model.clifor> oclifor = datacontext.clifor.Where(tclifor => tclifor.htlIdTipiIncassi == idelementodaaccorpare);
                foreach (Libreria.Model.clifor itemtempoaccorpato in oclifor)
                {
                    itemtempoaccorpato.htlIdTipiIncassi = idelementonuovo;
                }

                IQueryable<Libreria.Model.venditabancomovimenti> ovbm = datacontext.venditabancomovimenti.Where(tvbm => tvbm.IdTipoIncasso == idelementodaaccorpare);
                foreach (Libreria.Model.venditabancomovimenti itemtempoaccorpato in ovbm)
                {
                    itemtempoaccorpato.IdTipoIncasso = idelementonuovo;
                }

                // Warehouse movements carry four payment-type columns, each queried on its own. A
                // row that uses the old id in several columns is updated in each of them.
                IQueryable<Libreria.Model.movimentimagazzino> omovmag01 = datacontext.movimentimagazzino.Where(tmovmag => tmovmag.IdTipoIncasso01 == idelementodaaccorpare);
                foreach (Libreria.Model.movimentimagazzino itemtempoaccorpato in omovmag01)
                {
                    itemtempoaccorpato.IdTipoIncasso01 = idelementonuovo;
                }

                IQueryable<Libreria.Model.movimentimagazzino> omovmag02 = datacontext.movimentimagazzino.Where(tmovmag => tmovmag.IdTipoIncasso02 == idelementodaaccorpare);
                foreach (Libreria.Model.movimentimagazzino itemtempoaccorpato in omovmag02)
                {
                    itemtempoaccorpato.IdTipoIncasso02 = idelementonuovo;
                }

                IQueryable<Libreria.Model.movimentimagazzino> omovmag03 = datacontext.movimentimagazzino.Where(tmovmag => tmovmag.IdTipoIncasso03 == idelementodaaccorpare);
                foreach (Libreria.Model.movimentimagazzino itemtempoaccorpato in omovmag03)
                {
                    itemtempoaccorpato.IdTipoIncasso03 = idelementonuovo;
                }

                IQueryable<Libreria.Model.movimentimagazzino> omovmag04 = datacontext.movimentimagazzino.Where(tmovmag => tmovmag.IdTipoIncasso04 == idelementodaaccorpare);
                foreach (Libreria.Model.movimentimagazzino itemtempoaccorpato in omovmag04)
                {
                    itemtempoaccorpato.IdTipoIncasso04 = idelementonuovo;
                }

                // This save runs before the removal, so the old row is no longer referenced by the
                // rows updated above when it is deleted.
                datacontext.SaveChanges();

                datacontext.Remove(itemdaaccorpare);
                datacontext.SaveChanges();
            }
        }
    }
}
