/*
 * Merges one booking into another in the database, then moves the old booking's document files
 * onto the target's numbering. Without fusion, the old booking's detail lines are reassigned to
 * the target. With fusion, the old booking's first detail line is copied as new resource and
 * charge rows onto the target's first detail line. Both paths set the old booking's state to "CA",
 * widen the target's date range, set its state and move the old booking's deposits. Changes are
 * saved in several SaveChanges calls, so each step commits separately.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using Libreria.DataContext;
using Libreria.Model;
using Libreria;
using Microsoft.Data.SqlClient;
using System.Data.Common;
using System.IO;
using Microsoft.EntityFrameworkCore;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {

        /// <summary>
        /// Merges booking idprenotazioneold into idprenotazione. With swfusione false the detail
        /// lines are reassigned; with swfusione true the first detail line of the old booking has
        /// bridator resources and charges copied onto the first detail line of the target, which must
        /// already exist.
        /// </summary>
        internal void ConfermaAccorpamento(int idprenotazione, int idprenotazioneold,
                                                string stato, bool swfusione)
        {
            // Progressive numbers of both bookings, read inside either branch and used afterwards
            // to build the old and new document file names.
            int progessivoold = 0, progessivonew = 0;

            // UNC path of the current database's documents folder on the shared server, built from
            // InfoGlobali settings.
            String percorsoDocumenti = @"\\" + InfoGlobali.NomeServer
                                     + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\documenti\"
                                     + InfoGlobali.DatabaseCorrente;

            if (!swfusione)
            {
                using (LibreriaDBContext dc = new LibreriaDBContext())
                {
                    // Pairs each detail line of the old booking with its header so the header
                    // description can be copied onto the line.
                    var q = from Tpd in dc.prenotazionidettaglio
                            join Tpren in dc.prenotazioni on Tpd.IdPrenotazione equals Tpren.Id
                            where Tpd.IdPrenotazione == idprenotazioneold
                            select new
                            {
                                Tpd = Tpd,
                                prenotazioni = Tpren
                            };
                    foreach (var c in q)
                    {
                        // Only when InfoGlobali.LicenzaUso equals "121" does the detail
                        // description take the booking header's description.
                        if (InfoGlobali.LicenzaUso == "121")
                        {
                            c.Tpd.Descrizione = c.prenotazioni.Descrizione;
                            // Descriptions longer than 30 characters are cut to their first 30; a
                            // 45-character description keeps characters 0 to 29.
                            if (c.Tpd.Descrizione.Length > 30)
                                c.Tpd.Descrizione = c.prenotazioni.Descrizione.Substring(0, 30);
                        }
                        // Moving the line to the target booking changes its foreign key only; the
                        // line's own data and children stay attached to it.
                        c.Tpd.IdPrenotazione = idprenotazione;
                    }
                    dc.SaveChanges();

                    // First throws if the old booking does not exist, after its detail lines have
                    // already been saved under the target.
                    prenotazioni pre = dc.prenotazioni.First(x => x.Id == idprenotazioneold);
                    DateTime data01 = pre.DataInizio;
                    DateTime data02 = pre.DataFine;
                    // The old booking stays in the table with state "CA" rather than being
                    // deleted; its dates and progressive number are kept for the steps below.
                    pre.Stato = "CA";
                    progessivoold = pre.Progressivo;
                    dc.SaveChanges();

                    //aggiorna testata svuotando il vecchio
                    prenotazioni prenotazioninew = dc.prenotazioni.First(x => x.Id == idprenotazione);
                    // The target's range grows to cover both bookings: target 5 to 10 and old 3 to
                    // 8 gives 3 to 10.
                    if (prenotazioninew.DataInizio > data01) prenotazioninew.DataInizio = data01;
                    if (prenotazioninew.DataFine< data02) prenotazioninew.DataFine = data02;
                    prenotazioninew.Stato = stato;
                    progessivonew = prenotazioninew.Progressivo;
                    dc.SaveChanges();

                    //aggiorna gli acconti da modificare confermati
                    var acconti = dc.cassaacconti.Where(x => x.IdPrenotazione == idprenotazioneold);
                    // Deposits recorded against the old booking are repointed to the target so no
                    // payment is left on the cancelled booking.
                    foreach (cassaacconti c in acconti)
                        c.IdPrenotazione = idprenotazione;
                    dc.SaveChanges();
                }
            }
            else
            {
                // nel caso di fusione la prenotazione nuova e quella in inserimento

                using (LibreriaDBContext dc = new LibreriaDBContext())
                {
                    // The old booking is cancelled first and bridator dates and progressive number are
                    // kept, to widen the target and rename documents later.
                    prenotazioni pre = dc.prenotazioni.First(x => x.Id == idprenotazioneold);
                    DateTime data01 = pre.DataInizio;
                    DateTime data02 = pre.DataFine;
                    pre.Stato = "CA";
                    progessivoold = pre.Progressivo;
                    dc.SaveChanges();

                    // Only the first detail line of the old booking is taken, together with bridator
                    // resources and charges; further lines are not copied.
                    var addebitiqta = dc.prenotazionidettaglio.Join(dc.prenotazioni,
                                        Tpd => Tpd.IdPrenotazione,
                                        Tpren => Tpren.Id,
                                        (Tpd, Tpren) => new
                                        {
                                            Tpd = Tpd,
                                            prenotazioni = Tpren
                                        })
                                  .Where(h => h.Tpd.IdPrenotazione == idprenotazioneold)
                                  .Select(h => new
                                        {
                                            Prenotazionidettaglio = h.Tpd,
                                            prenotazioni = h.prenotazioni,
                                            prerisorse = from Tris in h.Tpd.prenotazionirisorse select Tris,
                                            preaddebiti = from Tadd in h.Tpd.prenotazioniaddebiti select Tadd
                                        })
                                .First();
   
                    // The target must be loaded with bridator detail lines, resources, charges with
                    // articles, components and component-resource links, because every later step
                    // reads those collections in memory.
                    prenotazioni pr = dc.prenotazioni
                        .Include(x => x.prenotazionidettaglio)
                         .Include("prenotazionidettaglio.prenotazionirisorse")
                         .Include("prenotazionidettaglio.prenotazioniaddebiti")
                         .Include("prenotazionidettaglio.prenotazioniaddebiti.articoli")
                         .Include("prenotazionidettaglio.prenotazionicomponenti")
                         .Include("prenotazionidettaglio.prenotazionirisorse.prenotazionicomponentirisorse")
                         .First(x => x.Id == idprenotazione);

                    // Same widening as the non-fusion branch, applied to the fully loaded target.
                    if (pr.DataInizio > data01) pr.DataInizio = data01;
                    if (pr.DataFine < data02) pr.DataFine = data02;
                    pr.Stato = stato;

                    progessivonew = pr.Progressivo;

                    //cambio la data all'ultima data più grande
                    pr.prenotazionidettaglio.First().DataPartenza = addebitiqta.Prenotazionidettaglio.DataPartenza;
                    //aggiorna l'ultima unità abitativa fissando la data fine
                    prenotazionirisorse pracu = pr.prenotazionidettaglio.First().prenotazionirisorse.FirstOrDefault(x => x.DataFine == null);
                    // The open-ended resource on the target is closed the day before the old
                    // booking's arrival: arrival on the 10th gives an end on the 9th.
                    if (pracu != null) pracu.DataFine = addebitiqta.Prenotazionidettaglio.DataArrivo.AddDays(-1);

                    // Likewise closes the open-ended charge whose article has service type "A", so
                    // the copied charges can start on the arrival day.
                    prenotazioniaddebiti tipo_servf = pr.prenotazionidettaglio.First().prenotazioniaddebiti.FirstOrDefault(x => x.articoli.htlTipoServizio == "A" && x.DataFine == null);
                    if (tipo_servf != null) tipo_servf.DataFine = addebitiqta.Prenotazionidettaglio.DataArrivo.AddDays(-1);

                    // scambio le unità abitative 
                    foreach (prenotazionirisorse riscopier in addebitiqta.prerisorse)
                    {
                        // A fresh entity receives the copied values, leaving the old booking's
                        // resource row unchanged.
                        prenotazionirisorse risnew = new prenotazionirisorse();

                        GestioneDB.CopiaProprieta<prenotazionirisorse, prenotazionirisorse>(riscopier, risnew, true);
                        // A resource different from the target's open one is added as a new row,
                        // Id reset to 0 so the database assigns a key; with the same resource the
                        // existing row is extended instead.
                        if (pracu!=null && pracu.IdRisorsa != risnew.IdRisorsa)
                        {
                            risnew.Id = 0;
                            // A copied resource without a start date starts on the old booking's
                            // arrival day.
                            if (risnew.DataInizio == null) risnew.DataInizio = addebitiqta.Prenotazionidettaglio.DataArrivo;
                            pr.prenotazionidettaglio.First().prenotazionirisorse.Add(risnew);
                            // When the target's first resource has component links, the new
                            // resource gets one link per component of the target's first detail
                            // line, so every guest is tied to the new resource too.
                            if (pr.prenotazionidettaglio.First().prenotazionirisorse.First().prenotazionicomponentirisorse.Count()!=0)
                            {
                                risnew.prenotazionicomponentirisorse = new List<prenotazionicomponentirisorse>();
                                foreach (prenotazionicomponenti compo in pr.prenotazionidettaglio.First().prenotazionicomponenti)
                                    risnew.prenotazionicomponentirisorse.Add(new prenotazionicomponentirisorse { IdPrenotazioniComponenti = compo.Id });
                            }
                        }
                        else {
                            // Same resource on both bookings: the target's open row takes the
                            // copied end date, so no second row is created.
                            pracu.DataFine = risnew.DataFine;
                        }
                    }
                    // scambio tutti gli articoli 
                    foreach (prenotazioniaddebiti adddd in addebitiqta.preaddebiti)
                    {
                        prenotazioniaddebiti addnew = new prenotazioniaddebiti();
                        GestioneDB.CopiaProprieta<prenotazioniaddebiti, prenotazioniaddebiti>(adddd, addnew, true);
                        // Id 0 makes the copied charge an insert on the target rather than an
                        // update of the old row.
                        addnew.Id = 0;
                        pr.prenotazionidettaglio.First().prenotazioniaddebiti.Add(addnew);
                    }
                    // Resources and charges are inserted in one save, after both loops have
                    // finished.
                    dc.SaveChanges();

                    //aggiorna gli acconti da modificare confermati
                    var acconti = dc.cassaacconti.Where(x => x.IdPrenotazione == idprenotazioneold);
                    foreach (cassaacconti c in acconti)
                        c.IdPrenotazione = idprenotazione;
                    dc.SaveChanges();
                }
            }
            String percorsoOld = percorsoDocumenti;
            if (System.IO.Directory.Exists(percorsoOld))
            {
                // Finds files named with "PH", the old progressive padded to ten digits and any
                // suffix: progressive 42 matches PH0000000042*.*.
                String[] Files = System.IO.Directory.GetFiles(percorsoOld, "PH" + progessivoold.ToString("0000000000") + "*.*");
                foreach (String fi in Files)
                {

                    // The counter restarts at 1 for each file, and the loop below skips names
                    // already taken.
                    int i = 1;
                    string estensione = System.IO.Path.GetExtension(fi);
                    string nuovonomefile01 = percorsoOld + @"\" + "PH" + progessivonew.ToString("0000000000")
                                             + "-" + i.ToString("0000") + estensione;
                    // With progressive 57 and extension .pdf, the first free name among
                    // PH0000000057-0001.pdf, -0002.pdf and so on is used, so existing target
                    // documents are not overwritten.
                    while (System.IO.File.Exists(nuovonomefile01))
                    {
                        i++;
                        nuovonomefile01 = percorsoOld + @"\" + "PH" + progessivonew.ToString("0000000000")
                                             + "-" + i.ToString("0000") + estensione;
                    }
                    // The file is moved, so it no longer appears under the old booking's name.
                    System.IO.File.Move(fi, nuovonomefile01);
                }
            }


        }
    }
}
