/*
 * Deletes a cash receipt with its dependent rows, reopens the restaurant table order it closed,
 * and clears or zeroes its deposits. Each method opens its own LibreriaDBContext, loads the
 * receipt by id, queues removals and field changes, and ends with a single GestioneDB.Salvadati
 * call. The early returns skip that call. CancellaCassa and RecuperaTavolo use the same
 * charge-point check and the same cover and service charge removal, so a change to one usually
 * belongs in the other.
 */
using Libreria;
using System.Linq;
using Libreria.Model;
using System.Collections.Generic;
using System;
using System.Windows;
using System.Windows.Controls;
using Libreria.DataContext;
using System.Collections.ObjectModel;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {
        /// <summary>
        /// Removes child rows before the receipt row, then commits everything with one Salvadati
        /// call. On a restaurant receipt whose table has another open order, it shows an error and
        /// returns before saving.
        /// </summary>
        internal void CancellaCassa(int idcassa)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when no receipt has this id.
                cassa recordcassa = (from Tcassa in dc.cassa
                                    where Tcassa.Id == idcassa
                                    select Tcassa).First();

                if (recordcassa != null)
                {
                    // ToList materializes each child set before any Remove call, so the loop is
                    // not enumerating a live query while entities are being marked for deletion.
                    foreach (cassadettaglio cd in dc.cassadettaglio.Where(z => z.IdCassa == recordcassa.Id).ToList())
                    {
                        dc.Remove(cd);
                    }
                    foreach (cassaincassi id in dc.cassaincassi.Where(z => z.IdCassa == recordcassa.Id).ToList())
                    {
                        dc.Remove(id);
                    }
                    foreach (cassaiva civa in dc.cassaiva.Where(z => z.IdCassa == recordcassa.Id).ToList())
                    {
                        dc.Remove(civa);
                    }
                    foreach (cassaacconti ca in dc.cassaacconti.Where(z => z.IdCassa == recordcassa.Id).ToList())
                    {
                        dc.Remove(ca);
                    }
                    foreach (partite p in dc.partite.Where(z => z.IdCassa == recordcassa.Id).ToList())
                    {
                        // Installment rows that reference a partite row are removed before the
                        // partite row itself.
                        foreach (partitescadenze pc in dc.partitescadenze.Where(z => z.IdPartite == p.Id).ToList())
                        {
                            dc.Remove(pc);
                        }
                        dc.Remove(p);
                    }
                    foreach (partiteincassi pi in dc.partiteincassi.Where(z => z.IdCassa == recordcassa.Id).ToList())
                    {
                        dc.Remove(pi);
                    }

                    // E-invoice data is reached through the receipt's IdDatiFe; bridator document rows
                    // go first, then the header.
                    foreach (datife df in dc.datife.Where(z => z.Id == recordcassa.IdDatiFe).ToList())
                    {
                        foreach (datifedocumenti dfd in dc.datifedocumenti.Where(z => z.IdDatiFE == df.Id).ToList())
                        {
                            dc.Remove(dfd);
                        }
                        dc.Remove(df);
                    }

                    // Kept as a list because the restaurant branch below reuses it to find the
                    // cover and service charges.
                    List<addebiti> listaddebiticassa = dc.addebiti.Where(z => z.IdCassa == recordcassa.Id).ToList();
                    foreach (addebiti ad in listaddebiticassa)
                    {
                        // Manual charges ("M") are deleted, and so is every charge when the
                        // receipt has an IdCarta and TipoDocumento "IC". Any other charge only
                        // loses its IdCassa, so it stays as an unbilled charge. For example, an
                        // "IC" receipt with IdCarta null keeps its non-manual charges, detached.
                        if (ad.Addebito == "M" || (recordcassa.IdCarta != null && recordcassa.TipoDocumento == "IC"))
                            dc.Remove(ad);
                        else
                            ad.IdCassa = null;
                    }

                    //sottraggo (se esiste) l'IdPrenotazioniComponenti
                    var Tcomp = from Tcassatassasogg in dc.cassatassasoggiorno
                                join Tprencomp in dc.prenotazionicomponenti
                                    on Tcassatassasogg.IdPrenotazioniComponenti equals Tprencomp.Id
                                where Tcassatassasogg.IdCassa == recordcassa.Id
                                select new
                                {
                                    Tcassatassasogg,
                                    Tprencomp
                                };
                    foreach (var t in Tcomp.ToList())
                    {
                        // Lowers the guest component's TassaSoggiornoEffettuata by the Valore this
                        // receipt recorded, through FunzioniNumeriche.SottraiValore, and then
                        // deletes the link row. A guest charged 2.00 on this receipt has 2.00
                        // taken off the amount already paid.
                        t.Tprencomp.TassaSoggiornoEffettuata = FunzioniNumeriche.SottraiValore(t.Tprencomp.TassaSoggiornoEffettuata, t.Tcassatassasogg.Valore);
                        dc.Remove(t.Tcassatassasogg);
                    }

                    // For a receipt from the restaurant, the table's order is reopened rather than
                    // bridator charges being kept, so the cover and service charges this receipt added
                    // are removed with it.
                    if (recordcassa.Provenienza == "R")
                    {
                        // The charge-point record that this receipt closed, found through its
                        // IdCassa.
                        gestionepuntiaddebito recordgestionepuntiaddebito = dc.gestionepuntiaddebito.FirstOrDefault(z => z.IdCassa == recordcassa.Id);
                        if (recordgestionepuntiaddebito != null)
                        {
                            // Looks for another record with the same IdPuntiAddebito and
                            // DataRegistrazione whose Stato is not "C". If one exists, the table
                            // already has a live order, and reopening this one would clash with
                            // it.
                            recordgestionepuntiaddebito = dc.gestionepuntiaddebito.FirstOrDefault(z => z.Id != recordgestionepuntiaddebito.Id && z.IdPuntiAddebito == recordgestionepuntiaddebito.IdPuntiAddebito && z.DataRegistrazione == recordgestionepuntiaddebito.DataRegistrazione && z.Stato != "C");
                            if (recordgestionepuntiaddebito != null)
                            {
                                // Returning here skips Salvadati, so none of the removals queued
                                // above are written.
                                MessageBox.Show("Non è possibile cancellare il conto e recuperare la comanda." + Environment.NewLine + "Verificare la situazione del tavolo e ripetere l'operazione.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                return;
                            }
                            // The first dgristo row supplies the service ids used for the cover
                            // and service charges.
                            dgristo recorddgristo = dc.dgristo.FirstOrDefault();
                            if (recorddgristo != null)
                            {
                                // Searches the list loaded earlier, which still holds charges that
                                // were only detached above. A matching cover or service charge is
                                // therefore removed even if it was not manual.
                                addebiti ad = listaddebiticassa.FirstOrDefault(z => z.IdServizi == recorddgristo.CodiceAddebitoCoperto);
                                if (ad != null)
                                    dc.Remove(ad);
                                ad = listaddebiticassa.FirstOrDefault(z => z.IdServizi == recorddgristo.CodiceAddebitoServizio);
                                if (ad != null)
                                    dc.Remove(ad);
                            }



                            // Iterates over a copy of the receipt's charge-point collection,
                            // because that collection can change as IdCassa is cleared. Every
                            // linked record goes back to Stato "A" with no receipt, which reopens
                            // the table order.
                            ObservableCollection<gestionepuntiaddebito> listagpa = new ObservableCollection<gestionepuntiaddebito>(recordcassa.gestionepuntiaddebito);
                            foreach (gestionepuntiaddebito gpa in listagpa)
                            {
                                gpa.IdCassa = null;
                                gpa.Stato = "A";
                            }
                        }
                        else
                        {
                            // A restaurant receipt with no charge-point record has nothing to
                            // reopen, so all of bridator charges are deleted, including those detached
                            // above.
                            foreach (addebiti ad in listaddebiticassa)
                                dc.Remove(ad);
                        }

                    }

                    // For document type "FF", the tabellafe row with Provenienza "A" that points
                    // at this receipt has IdProvenienza reset to 0. The row itself is kept, and it
                    // no longer references the id being deleted.
                    if (recordcassa.TipoDocumento == "FF")
                    {
                        tabellafe rectabfe = dc.tabellafe.FirstOrDefault(x => x.IdProvenienza == recordcassa.Id && x.Provenienza == "A");
                        if (rectabfe != null)
                            rectabfe.IdProvenienza = 0;
                    }

                    // The receipt is removed after all its children have been queued, and
                    // Salvadati then commits the whole set together.
                    dc.Remove(recordcassa);
                    GestioneDB.Salvadati(dc);
                }



            }

        }

        /// <summary>
        /// Reopens a restaurant table's order without deleting the receipt. It runs the same
        /// open-order check, removes the cover and service charges, and detaches the charge-point
        /// records. Unlike CancellaCassa, it does not test Provenienza.
        /// </summary>
        internal void RecuperaTavolo(int idcassa)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when no receipt has this id.
                cassa recordcassa = (from Tcassa in dc.cassa
                                     where Tcassa.Id == idcassa
                                     select Tcassa).First();

                if (recordcassa != null)
                {
                    gestionepuntiaddebito recordgestionepuntiaddebito = dc.gestionepuntiaddebito.FirstOrDefault(z => z.IdCassa == recordcassa.Id);
                    if (recordgestionepuntiaddebito != null)
                    {
                        // Same conflict test as in CancellaCassa: another non-"C" record for the
                        // same charge point and registration date blocks the operation.
                        recordgestionepuntiaddebito = dc.gestionepuntiaddebito.FirstOrDefault(z => z.Id != recordgestionepuntiaddebito.Id && z.IdPuntiAddebito == recordgestionepuntiaddebito.IdPuntiAddebito && z.DataRegistrazione == recordgestionepuntiaddebito.DataRegistrazione && z.Stato != "C");
                        if (recordgestionepuntiaddebito != null)
                        {
                            MessageBox.Show("Non è possibile cancellare il conto e recuperare la comanda." + Environment.NewLine + "Verificare la situazione del tavolo e ripetere l'operazione.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            return;
                        }
                        dgristo recorddgristo = dc.dgristo.FirstOrDefault();
                        if (recorddgristo != null)
                        {
                            // Queries addebiti in the database directly, by receipt id and service
                            // id. Only the first matching cover charge and the first matching
                            // service charge are removed.
                            addebiti ag = dc.addebiti.FirstOrDefault(z=>z.IdCassa== idcassa && z.IdServizi == recorddgristo.CodiceAddebitoCoperto);
                            if (ag != null)
                                dc.Remove(ag);
                            ag = dc.addebiti.FirstOrDefault(z => z.IdCassa == idcassa && z.IdServizi == recorddgristo.CodiceAddebitoServizio);
                            if (ag != null)
                                dc.Remove(ag);

                        }



                        // A copy is iterated for the same reason as in CancellaCassa. Clearing
                        // IdCassa and setting Stato "A" makes the order editable again, while the
                        // receipt row stays.
                        ObservableCollection<gestionepuntiaddebito> listagpa = new ObservableCollection<gestionepuntiaddebito>(recordcassa.gestionepuntiaddebito);
                        foreach (gestionepuntiaddebito gpa in listagpa)
                        {
                            gpa.IdCassa = null;
                            gpa.Stato = "A";
                        }

                    }

                    // Also runs when the receipt has no charge-point record, in which case nothing
                    // was changed.
                    GestioneDB.Salvadati(dc);

                }

            }

        }

        /// <summary>
        /// With swdaazzerare false every deposit of the receipt is deleted; with true only the
        /// first deposit found is kept and bridator amount set to 0.
        /// </summary>
        internal void CancellaAcconto(int idcassa, bool swdaazzerare)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                cassa recordcassa = (from Tcassa in dc.cassa
                                    where Tcassa.Id == idcassa
                                    select Tcassa).First();

                if (recordcassa != null)
                {
                    // The branch only selects which rows change; the receipt row is not touched.
                    if (!swdaazzerare)
                    { 
                        foreach (cassaacconti ca in dc.cassaacconti.Where(z => z.IdCassa == recordcassa.Id).ToList())
                        {
                            dc.Remove(ca);
                        }
                    }
                    else
                    {
                        // FirstOrDefault has no ordering, so which deposit gets zeroed is not
                        // defined when the receipt has several. With no deposits, nothing changes.
                        cassaacconti recordca = dc.cassaacconti.FirstOrDefault(z => z.IdCassa == recordcassa.Id);
                        if (recordca != null)
                            recordca.Importo = 0;
                    }
                    // A single save covers both branches.
                    GestioneDB.Salvadati(dc);
                }



            }

        }
    }
}
