/*
 * Static helpers for the accounting module. One opens the document-management window for an id
 * under the PN prefix. One turns a fiscal year into a from/to date range. One prepares the
 * taxonomy mapping rows of a year. The date range and the mapping update each open their own
 * LibreriaDBContext and dispose it on exit, so no context is shared between calls. The date range
 * depends on InfoGlobali.IdAziendaCorrente at call time. The mapping update copies the previous
 * year's rows forward and, only for one special year value, rewrites their taxonomy ids.
 */
using GestioneAnagrafica;
using static GestioneAnagrafica.WPFGestioneDocumenti;
using Libreria.Model;
using System;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;
using Libreria.DataContext;
using LibreriaContabilita.Model;
using Libreria;

namespace LibreriaContabilita
{
    /// <summary>
    /// Holds no state of its own; each method takes its inputs from parameters, the database or
    /// InfoGlobali.
    /// </summary>
    public static  class Varie
    {

        /// <summary>
        /// Builds a document key from idpriman with the fixed prefix PN and shows it in
        /// WPFGestioneDocumenti; because ShowDialog blocks, the method returns only after the user
        /// closes the window.
        /// </summary>
        public static void RichiamoDocumenti(int idpriman)
        {
            // Only Id and Prefisso are filled in; every other Documenti property keeps its default
            // value.
            var documentoattuale = new Documenti();
            documentoattuale.Id = idpriman;
            documentoattuale.Prefisso = "PN";

            WPFGestioneDocumenti win = new WPFGestioneDocumenti(documentoattuale);
            win.ShowDialog();
        }

        /// <summary>
        /// Public entry point that copies the computed range into the caller's ref variables
        /// through locals, so their incoming values are ignored and both are always overwritten.
        /// With swanno false and no company period, esercizio Y gives 1 January Y to 31 December Y.
        /// </summary>
        public static void CalcoloPeriodoSolare(int esercizio, ref DateTime DallaDataFiltro, ref DateTime AllaDataFiltro, bool swanno = false)
        {
            DateTime dallaData = default;
            DateTime allaData = default;
            // Argument order differs between the two overloads: the private one takes the ref
            // dates first and esercizio after them.
            CalcoloPeriodoSolare(ref dallaData, ref allaData, esercizio, swanno);
            DallaDataFiltro = dallaData;
            AllaDataFiltro = allaData;
        }
        /// <summary>
        /// Sets a default range from the calendar year, then replaces both ends if the current
        /// company has an accounting period; in that case swanno has no effect on the result.
        /// </summary>
        private static void CalcoloPeriodoSolare(ref DateTime DallaDataFiltro, ref DateTime AllaDataFiltro, int esercizio, bool swanno)
        {
            // The start is 1 January of esercizio unless the company period below overrides it.
            DallaDataFiltro = new DateTime(esercizio, 1, 1);
            // swanno stretches the default end one year further, to 31 December of esercizio + 1,
            // giving a two-year range.
            if (swanno == true)
                AllaDataFiltro = new DateTime(esercizio + 1, 12, 31);
            else
                AllaDataFiltro = new DateTime(esercizio, 12, 31);

            // A fresh context is opened and disposed here, so each call reads the company values
            // as currently stored.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The company is chosen by InfoGlobali.IdAziendaCorrente, so the range depends on
                // which company is current when this runs.
                var azienda = db.aziende.FirstOrDefault(z => z.Id == InfoGlobali.IdAziendaCorrente);
                // The custom period applies only when IsNullOrZero does not report
                // PeriodoContabilitaInizio; otherwise the calendar range set above is kept.
                if (!azienda.PeriodoContabilitaInizio.IsNullOrZero())
                {
                    int giorno1;
                    int giorno2;
                    int mese1;
                    int mese2;
                    // Both period values are numbers holding day then month, padded to four
                    // digits: a start of 107 becomes "0107", which is read as day 1, month 7.
                    string stringaData1 = azienda.PeriodoContabilitaInizio.Value.ToString("0000");
                    string stringaData2 = azienda.PeriodoContabilitaFine.Value.ToString("0000");
                    // The first two characters give the day and the last two the month; an end of
                    // 3006 yields day 30, month 6.
                    giorno1 = Convert.ToInt32(stringaData1.Substring(0, 2));
                    mese1 = Convert.ToInt32(stringaData1.Substring(2, 2));
                    giorno2 = Convert.ToInt32(stringaData2.Substring(0, 2));
                    mese2 = Convert.ToInt32(stringaData2.Substring(2, 2));
                    // The start falls in esercizio and the end in the following year: with start
                    // 0107, end 3006 and esercizio Y, the range runs from 1 July Y to 30 June Y+1.
                    // A day or month outside the calendar, such as 3102, makes the DateTime
                    // constructor throw ArgumentOutOfRangeException.
                    DallaDataFiltro = new DateTime(esercizio, mese1, giorno1);
                    AllaDataFiltro = new DateTime(esercizio + 1, mese2, giorno2);
                }
            }
        }



        /// <summary>
        /// Makes sure the taxonomy mapping rows exist for esercizio by copying the previous year's
        /// rows when there are none. Then, only when esercizio equals 20161, it rewrites listed
        /// taxonomy ids to new ones. A repeat call for the same year does not copy again, because
        /// the copy is guarded by a row count.
        /// </summary>
        public static void AggiornaRaccordi(int esercizio)
        {
            ObservableCollection<Raccorditassonomia> rac = new ObservableCollection<Raccorditassonomia>();
            // One context serves both steps, so rows saved by the copy step are visible to the
            // remapping query that follows.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var vecchieCodifiche = db.raccorditassonomia.Select(Tbil => new { rigobilancio = Tbil }).ToList();
                // The copy runs only when the year has no rows at all; a year with even one row is
                // left as it is, and repeat calls add no duplicates.
                if (db.raccorditassonomia.Where(x => x.Esercizio == esercizio).Count() == 0)
                {
                    // Source rows are those of esercizio - 1; if that year is also empty, nothing
                    // is added and SaveChanges has nothing to write.
                    var listaVecchieCodifiche = (db.raccorditassonomia.Where(Tbil => Tbil.Esercizio == (esercizio - 1)).Select(Tbil => new { rigobilancio = Tbil })).ToList();
                    foreach (var item in listaVecchieCodifiche)
                    {
                        // Each source row is fetched again by its Id and used as the template for
                        // the copy.
                        var miarighe = db.raccorditassonomia.First(x => x.Id == item.rigobilancio.Id);

                        // A new entity is built field by field rather than re-adding the loaded
                        // one, so the previous year's source row stays unchanged.
                        Libreria.Model.raccorditassonomia rigobil = new Libreria.Model.raccorditassonomia();
                        rigobil.IdTassonomia = miarighe.IdTassonomia;
                        rigobil.Tipo = miarighe.Tipo;
                        rigobil.IdSettoreAttivita = miarighe.IdSettoreAttivita;
                        rigobil.IdSchedaContabile = miarighe.IdSchedaContabile;
                        rigobil.IdTassonomiaPositivo = miarighe.IdTassonomiaPositivo;
                        rigobil.IdTassonomiaNegativo = miarighe.IdTassonomiaNegativo;
                        rigobil.SegnoPositivo = miarighe.SegnoPositivo;
                        rigobil.SegnoNegativo = miarighe.SegnoNegativo;
                        rigobil.TipoRaccordo = miarighe.TipoRaccordo;
                        rigobil.IdTassonomiaNi = miarighe.IdTassonomiaNi;
                        rigobil.SegnoNi = miarighe.SegnoNi;

                        // Id is kept at 0 so the copy is added as a new row instead of being
                        // matched to the source key; Esercizio is the one field that differs from
                        // the source.
                        rigobil.Id = 0;
                        rigobil.Esercizio = esercizio;
                        // Rows are only queued here; nothing is written until the single
                        // SaveChanges after the loop, which stores all the copies together.
                        db.raccorditassonomia.Add(rigobil);
                    }
                    db.SaveChanges();

                }
                // The remapping is keyed on the exact esercizio value: only 20161 has a case, and
                // any other value falls to default and gets only the copy step.
                int ep2017 = esercizio;
                switch (ep2017)
                {
                    // For 20161, the copy step above looks for source rows with Esercizio 20160,
                    // and this case then edits the rows stored under 20161.
                    case 20161:
                        // Loads every row of the year, including any just copied, because they
                        // were saved before this query runs.
                        var vecchieCodifiche1 = db.raccorditassonomia.Where(Tbil => Tbil.Esercizio == esercizio).Select(Tbil => new { rigobilancio = Tbil }).ToList();
                        Libreria.Model.raccorditassonomia miarighe1 = null;
                        // an holds the replacement id for the field being processed; 0 means no
                        // replacement.
                        var an = 0;
                        foreach (var item in vecchieCodifiche1)
                        {
                            // Reset for each row so a value from the previous row never carries
                            // over.
                            an = 0;
                            miarighe1 = db.raccorditassonomia.First(x => x.Id == item.rigobilancio.Id);
                            // Maps the old positive taxonomy id to bridator replacement in an. Ids
                            // listed with an empty case, and any id not listed, leave an at 0, and
                            // the row keeps bridator value. Several old ids fold into one new id; for
                            // example, 326 and 327 both become 578.
                            switch (item.rigobilancio.IdTassonomiaPositivo)
                            {
                                case 328:
                                    break;
                                case 329:
                                    break;
                                case 333:
                                    break;
                                case 337:
                                    break;
                                case 338:
                                    break;
                                case 342:
                                    break;
                                case 344:
                                    break;
                                case 345:
                                    break;
                                case 346:
                                    break;
                                case 418:
                                    break;
                                case 420:
                                    break;
                                case 423:
                                    break;
                                case 425:
                                    break;
                                case 426:
                                    break;
                                case 440:
                                    break;
                                case 441:
                                    break;
                                case 443:
                                    break;
                                case 445:
                                    break;
                                case 446:
                                    break;
                                case 452:
                                    break;
                                case 453:
                                    break;
                                case 454:
                                    break;
                                case 455:
                                    break;
                                case 456:
                                    break;
                                case 457:
                                    break;
                                case 465:
                                    break;
                                case 467:
                                    break;
                                case 468:
                                    break;
                                case 469:
                                    break;
                                case 470:
                                    break;
                                // Example: a row whose positive id is 326 gets an = 578, and the
                                // check after the switch then writes 578 into the row.
                                case 326:
                                    an = 578;
                                    break;
                                case 327:
                                    an = 578;
                                    break;
                                case 330:
                                    an = 580;
                                    break;
                                case 331:
                                    an = 580;
                                    break;
                                case 332:
                                    an = 580;
                                    break;
                                case 334:
                                    an = 581;
                                    break;
                                case 335:
                                    an = 581;
                                    break;
                                case 336:
                                    an = 581;
                                    break;
                                case 339:
                                    an = 582;
                                    break;
                                case 340:
                                    an = 582;
                                    break;
                                case 341:
                                    an = 582;
                                    break;
                                case 343:
                                    an = 585;
                                    break;
                                case 347:
                                    an = 587;
                                    break;
                                case 348:
                                    an = 588;
                                    break;
                                case 349:
                                    an = 663;
                                    break;
                                // 417 and 419 map to 358, below the old ids, so a replacement id
                                // is not always larger than the id it replaces.
                                case 417:
                                    an = 358;
                                    break;
                                case 419:
                                    an = 358;
                                    break;
                                case 421:
                                    an = 380;
                                    break;
                                case 422:
                                    an = 380;
                                    break;
                                case 424:
                                    an = 380;
                                    break;
                                case 427:
                                    an = 660;
                                    break;
                                case 428:
                                    an = 660;
                                    break;
                                case 438:
                                    an = 649;
                                    break;
                                case 439:
                                    an = 650;
                                    break;
                                case 442:
                                    an = 651;
                                    break;
                                // Thirteen ids between 444 and 464 (444, 447–451 and 458–464) all
                                // collapse into 647, while the listed ids between them with empty
                                // cases keep their value.
                                case 444:
                                    an = 647;
                                    break;
                                case 447:
                                    an = 647;
                                    break;
                                case 448:
                                    an = 647;
                                    break;
                                case 449:
                                    an = 647;
                                    break;
                                case 450:
                                    an = 647;
                                    break;
                                case 451:
                                    an = 647;
                                    break;
                                case 458:
                                    an = 647;
                                    break;
                                case 459:
                                    an = 647;
                                    break;
                                case 460:
                                    an = 647;
                                    break;
                                case 461:
                                    an = 647;
                                    break;
                                case 462:
                                    an = 647;
                                    break;
                                case 463:
                                    an = 647;
                                    break;
                                case 464:
                                    an = 647;
                                    break;
                                case 466:
                                    an = 594;
                                    break;
                                case 471:
                                    an = 596;
                                    break;
                                    default:
                                    break;
                            }

                            // Only a mapped id changes the row, and the positive update is saved
                            // at once, before the negative field is checked.
                            if (an != 0)
                            {
                                // The row is reloaded by Id and its positive id replaced; the
                                // switch above read the value from the list loaded before the
                                // loop.
                                miarighe1 = db.raccorditassonomia.First(x => x.Id == item.rigobilancio.Id);
                                miarighe1.IdTassonomiaPositivo = an;
                                db.SaveChanges();
                            }

                            // Reset so a positive replacement is not applied to the negative
                            // field.
                            an = 0;
                            // The negative id goes through the same table as the positive one, so
                            // a row with 326 on both sides ends with 578 on both.
                            switch (item.rigobilancio.IdTassonomiaNegativo)
                            {
                                case 328:
                                    break;
                                case 329:
                                    break;
                                case 333:
                                    break;
                                case 337:
                                    break;
                                case 338:
                                    break;
                                case 342:
                                    break;
                                case 344:
                                    break;
                                case 345:
                                    break;
                                case 346:
                                    break;
                                case 418:
                                    break;
                                case 420:
                                    break;
                                case 423:
                                    break;
                                case 425:
                                    break;
                                case 426:
                                    break;
                                case 440:
                                    break;
                                case 441:
                                    break;
                                case 443:
                                    break;
                                case 445:
                                    break;
                                case 446:
                                    break;
                                case 452:
                                    break;
                                case 453:
                                    break;
                                case 454:
                                    break;
                                case 455:
                                    break;
                                case 456:
                                    break;
                                case 457:
                                    break;
                                case 465:
                                    break;
                                case 467:
                                    break;
                                case 468:
                                    break;
                                case 469:
                                    break;
                                case 470:
                                    break;
                                case 326:
                                    an = 578;
                                    break;
                                case 327:
                                    an = 578;
                                    break;
                                case 330:
                                    an = 580;
                                    break;
                                case 331:
                                    an = 580;
                                    break;
                                case 332:
                                    an = 580;
                                    break;
                                case 334:
                                    an = 581;
                                    break;
                                case 335:
                                    an = 581;
                                    break;
                                case 336:
                                    an = 581;
                                    break;
                                case 339:
                                    an = 582;
                                    break;
                                case 340:
                                    an = 582;
                                    break;
                                case 341:
                                    an = 582;
                                    break;
                                case 343:
                                    an = 585;
                                    break;
                                case 347:
                                    an = 587;
                                    break;
                                case 348:
                                    an = 588;
                                    break;
                                case 349:
                                    an = 663;
                                    break;
                                case 417:
                                    an = 358;
                                    break;
                                case 419:
                                    an = 358;
                                    break;
                                case 421:
                                    an = 380;
                                    break;
                                case 422:
                                    an = 380;
                                    break;
                                case 424:
                                    an = 380;
                                    break;
                                case 427:
                                    an = 660;
                                    break;
                                case 428:
                                    an = 660;
                                    break;
                                case 438:
                                    an = 649;
                                    break;
                                case 439:
                                    an = 650;
                                    break;
                                case 442:
                                    an = 651;
                                    break;
                                case 444:
                                    an = 647;
                                    break;
                                case 447:
                                    an = 647;
                                    break;
                                case 448:
                                    an = 647;
                                    break;
                                case 449:
                                    an = 647;
                                    break;
                                case 450:
                                    an = 647;
                                    break;
                                case 451:
                                    an = 647;
                                    break;
                                case 458:
                                    an = 647;
                                    break;
                                case 459:
                                    an = 647;
                                    break;
                                case 460:
                                    an = 647;
                                    break;
                                case 461:
                                    an = 647;
                                    break;
                                case 462:
                                    an = 647;
                                    break;
                                case 463:
                                    an = 647;
                                    break;
                                case 464:
                                    an = 647;
                                    break;
                                case 466:
                                    an = 594;
                                    break;
                                case 471:
                                    an = 596;
                                    break;
                                // Ids not in the table leave an at 0, and the negative field stays
                                // as it is.
                                default:
                                    break;
                            }
                            // Each changed field is saved with its own SaveChanges, so a failure
                            // partway leaves earlier rows and fields already updated.
                            if (an != 0)
                            {
                                miarighe1 = db.raccorditassonomia.First(x => x.Id == item.rigobilancio.Id);
                                miarighe1.IdTassonomiaNegativo = an;
                                db.SaveChanges();
                            }
                        }
                        break;

                    // Every esercizio other than 20161 ends here, with only the copy step applied.
                    default:
                        break;
                }

            }
        }
    }
    

}
