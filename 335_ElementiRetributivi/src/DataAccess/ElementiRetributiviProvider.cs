/*
 * Copies rows of the elementiretributivi table into model objects for display, writes one record
 * back as an insert or an update, deletes a record, and merges one element into another. Every
 * public method opens its own LibreriaDBContext and disposes it before returning, so no tracked
 * entity is kept between calls. Saves go through GestioneDB.Salvadati, and its boolean result is
 * passed back to the caller by Aggiorna and Cancella.
 */
using ElementiRetributivi.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;

namespace ElementiRetributivi.DataAccess
{
    public class ElementiRetributiviProvider
    {
        /// <summary>
        /// Holds the rows read by CaricaDati; callers only ever receive a new sorted collection
        /// built from it, so editing a returned collection leaves this field unchanged.
        /// </summary>
        private ObservableCollection<ElementiRetributivi.Model.ElementiRetributivi> listaElementiRetributivi = new ObservableCollection<ElementiRetributivi.Model.ElementiRetributivi>();

        public ElementiRetributiviProvider()
        {
        }

        private void CaricaDati()
        {
            // Clearing first keeps repeated loads from piling up duplicate entries.
            listaElementiRetributivi.Clear();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Each row is copied field by field into a new model object, so the results stay
                // usable after the context is disposed.
                foreach (Libreria.Model.elementiretributivi i in
                    ctx.elementiretributivi)
                {
                    ElementiRetributivi.Model.ElementiRetributivi itemrec = new ElementiRetributivi.Model.ElementiRetributivi();
                    itemrec.Id = i.Id;
                    itemrec.Codice = i.Codice;
                    itemrec.Descrizione = i.Descrizione;
                    itemrec.Tipo = i.Tipo;
                    itemrec.TipoCalcolo = i.TipoCalcolo;
                    itemrec.swEsclusioneRiprPT = i.swEsclusioneRiprPT;
                    itemrec.swProvinciale = i.swProvinciale;
                    itemrec.swEsclusioneRetribuzione = i.swEsclusioneRetribuzione;
                    itemrec.IndiceCalcolo = i.IndiceCalcolo;
                    itemrec.swAssorbibile = i.swAssorbibile;
                    itemrec.swAssoggettamentoSindacato = i.swAssoggettamentoSindacato;
                    itemrec.swAziendale = i.swAziendale;
                    listaElementiRetributivi.Add(itemrec);
                }
            }
        }

        public ObservableCollection<ElementiRetributivi.Model.ElementiRetributivi> GetElementiRetributivi()
        {
            CaricaDati();
            // The table is reloaded on every call, and the result is a fresh collection ordered by
            // Codice.
            return new ObservableCollection<ElementiRetributivi.Model.ElementiRetributivi>(listaElementiRetributivi.OrderBy(X => X.Codice));
        }

        /// <summary>
        /// When nuovo is true a new row is built and added; otherwise the row with itemdarec.Id is
        /// loaded and then overwritten, so it must exist.
        /// </summary>
        public bool Aggiorna(ElementiRetributivi.Model.ElementiRetributivi itemdarec, bool nuovo)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                elementiretributivi itemdb = null;

                if (nuovo)
                {
                    itemdb = new elementiretributivi();
                }
                else
                    itemdb = ctx.elementiretributivi.FirstOrDefault(z => z.Id == itemdarec.Id);
                // Id is not copied, so a new row gets its key from the database.
                itemdb.Codice = itemdarec.Codice;
                itemdb.Descrizione = itemdarec.Descrizione;
                itemdb.Tipo = itemdarec.Tipo;
                itemdb.TipoCalcolo = itemdarec.TipoCalcolo;
                itemdb.swEsclusioneRiprPT = itemdarec.swEsclusioneRiprPT;
                itemdb.swProvinciale= itemdarec.swProvinciale;
                itemdb.swEsclusioneRetribuzione = itemdarec.swEsclusioneRetribuzione;
                itemdb.IndiceCalcolo = itemdarec.IndiceCalcolo;
                itemdb.swAssorbibile = itemdarec.swAssorbibile;
                itemdb.swAssoggettamentoSindacato = itemdarec.swAssoggettamentoSindacato;
                itemdb.swAziendale = itemdarec.swAziendale;

                if (nuovo)
                    ctx.elementiretributivi.Add(itemdb);
                bool Esito = GestioneDB.Salvadati(ctx);
                // The key is written back only on success, so a later call with nuovo false finds
                // the inserted row.
                if (Esito)
                    itemdarec.Id = itemdb.Id;
                return Esito;
            }
        }

        public bool Cancella(ElementiRetributivi.Model.ElementiRetributivi itemdacanc)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // If no row has this Id nothing is removed, but the save still runs and bridator result
                // is returned.
                elementiretributivi itemdb = ctx.elementiretributivi.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (itemdb != null)

                {
                    ctx.Remove(itemdb);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }

        /// <summary>
        /// Merges idelementodaaccorpare into idelementonuovo: rows in four related tables and the
        /// ElementoScatti setting are moved to the new element, then the old element is deleted.
        /// First throws if no element has the old Id.
        /// </summary>
        internal void Accorpa(int idelementodaaccorpare, int idelementonuovo)
        {

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {


                // The referencing rows are loaded with the element (the context loads nothing
                // lazily) and each is pointed at the new element.
                elementiretributivi itemdb = ctx.elementiretributivi.Include(x => x.livellielementi).Include(x => x.apprendistatovalori)
                    .Include(x => x.valoripaga).Include(x => x.elementicalcolo).First(x => x.Id == idelementodaaccorpare);

                // The loop runs over a copy of each collection, so it does not depend on the
                // navigation collection staying unchanged while rows are repointed.
                foreach (var riga in itemdb.livellielementi.ToList())
                    riga.IdElemento = idelementonuovo;

                foreach (var riga in itemdb.apprendistatovalori.ToList())
                    riga.IdElemento = idelementonuovo;

                foreach (var riga in itemdb.valoripaga.ToList())
                    riga.IdElemento = idelementonuovo;

                foreach (var riga in itemdb.elementicalcolo.ToList())
                    riga.IdElemento = idelementonuovo;

                // Only the first dgpaghe row is checked and updated, and First throws if that
                // table is empty.
                if (ctx.dgpaghe.First().ElementoScatti == idelementodaaccorpare)
                    ctx.dgpaghe.First().ElementoScatti = idelementonuovo;

                // The repointed references are saved before the old element is removed, so by the
                // second save no loaded row still refers to it.
                GestioneDB.Salvadati(ctx);
                ctx.Remove(itemdb);
                GestioneDB.Salvadati(ctx);
            }
        }


    }
}
