/*
 * Computes the unused balance of deposits for one structure and one customer or holder, and writes
 * the allocations of a cash document to due-date payment records. The balance method reads every
 * matching deposit together with the detail rows that consumed it. It returns detached model
 * objects that keep only deposits with money left. The allocation method loads, creates, updates
 * or deletes payment rows from the caller's list and saves them all at once. Each method opens and
 * disposes its own database context, so the two share no state.
 */
using System;
using System.Collections.Generic;
using CassaHotel.Utility;
using Libreria;
using Libreria.Utility;
using ProWinLib;
using Libreria.DataContext;
using Libreria.Model;
using CassaHotel.Model;
using System.Linq;
using System.Linq.Expressions;
using System.Runtime.CompilerServices;
using System.Collections.ObjectModel;
using System.Data;
using Microsoft.EntityFrameworkCore;
using Controlli;
using System.Windows.Controls;
using Libreria.Flussicont;
using System.Windows;
using System.ComponentModel.Design;
using System.Dynamic;
using LibreriaCassa.Model;
using System.Windows.Controls.Primitives;
using LibreriaCassa;
using Libreria.ConstsGen;
using System.Windows.Markup;
using Libreria.StampaFE;
using LibreriaHotel;
using CassaHotel.ModelloStampe;
using Libreria.Cassa.Epos2;
using LibreriaStampe;
using LibreriaModelStampe;
using FatturazioneElettronica.Model;

namespace CassaHotel.DataAccess
{
  public partial class CassaHotelProvider
  {
        /// <summary>
        /// Returns deposits with a positive remaining balance. A deposit matches when its
        /// document's structure equals idstruttura and either idclifor matches the customer or
        /// idanagrafica matches the holder. When both ids are null nothing matches and an empty
        /// collection comes back.
        /// </summary>
        internal ObservableCollection<Cassaacconti> CalcolaResiduoAccontoPrenotazCA(Int32 idstruttura, Int32? idclifor, Int32? idanagrafica)
        {
            ObservableCollection<Cassaacconti> Cassaaccontilistresidui = new ObservableCollection<Cassaacconti>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Each deposit carries every detail row that consumed it, joined to bridator own cash
                // document so deferred documents can be excluded from usage.
                var Listacassaacconti = DNROC.cassaacconti
                    .Join(DNROC.cassa, Tacc => Tacc.IdCassa, Tcassa => Tcassa.Id, (Tacc, Tcassa) => new { Tacc, Tcassa })
                    .Where(h => h.Tcassa.IdStrutturaRicettiva == idstruttura && ((idclifor != null && h.Tcassa.IdCliente == idclifor) || (idanagrafica != null && h.Tcassa.IdAnagraficaIntestatario == idanagrafica))
                    && (h.Tacc.prenotazioni == null || (h.Tacc.prenotazioni != null && h.Tacc.prenotazioni.Stato == "CA")))
                    .Select(y => new
                        {
                            y.Tacc,
                            y.Tcassa,
                            prenotazioni = DNROC.prenotazioni.FirstOrDefault(x => x.Id == y.Tacc.IdPrenotazione),
                            cassadettaglio = DNROC.cassadettaglio.Join(DNROC.cassa, Tcassadett => Tcassadett.IdCassa, Tcassa => Tcassa.Id, (Tcassadett, Tcassa) => new { Tcassadett, Tcassa })
                                                        .Where(z => z.Tcassadett.IdCassaAcconti == y.Tacc.Id).Select(x => new { x.Tcassadett, x.Tcassa}).ToList()
                        }
                    ).ToList();

                foreach (var Tacc in Listacassaacconti)
                {
                    // Only usage on non-deferred documents counts. Sum over nullable values yields
                    // 0 when there are no rows, so Value does not fail for an unused deposit. For
                    // example, an amount of 500 with usages of 200 (not deferred) and 100
                    // (deferred) gives Utilizzato 200 and Residuo 300.
                    var Utilizzo = Tacc.cassadettaglio.Where(z => z.Tcassa.swDifferito == null || z.Tcassa.swDifferito == false).Select(x => x.Tcassadett.Valore).Sum();
                    Decimal Utilizzato = Utilizzo.Value;
                    Decimal Residuo = Tacc.Tacc.Importo - Utilizzato;
                    // A "CA" reservation that has a cancellation voucher leaves nothing to reuse,
                    // so the deposit is dropped by the check that follows.
                    if (Tacc.prenotazioni != null && Tacc.prenotazioni.Stato == "CA" && !string.IsNullOrEmpty(Tacc.prenotazioni.VoucherCancellazione)) Residuo = 0;
                    if (Residuo > 0)
                    {
                        var cassaacconti = new Cassaacconti();
                        // Detaches the result from the context. The returned objects are plain
                        // copies, not tracked entities.
                        GestioneDB.CopiaProprieta(Tacc.Tacc, cassaacconti);
                        cassaacconti.CassaAcconto = new Cassa();
                        cassaacconti.CassaAcconto.Id = Tacc.Tcassa.Id;
                        cassaacconti.CassaAcconto.DataDocumento = Tacc.Tcassa.DataDocumento;
                        cassaacconti.CassaAcconto.NumeroDocumento = Tacc.Tcassa.NumeroDocumento;
                        cassaacconti.CassaAcconto.Sezionale = Tacc.Tcassa.Sezionale;
                        cassaacconti.CassaAcconto.TipoDocumento = Tacc.Tcassa.TipoDocumento;
                        cassaacconti.Utilizzato = Utilizzato;
                        cassaacconti.Residuo = Residuo;
                        if (Tacc.prenotazioni != null) cassaacconti.ProgressivoPrenotazione = Tacc.prenotazioni.Progressivo;
                        // The object is added before its tax rows are filled. Because the
                        // collection holds the reference, the rows added below still show up in
                        // the returned list.
                        Cassaaccontilistresidui.Add(cassaacconti);

                        // Both branches copy the whole document and all bridator tax rows, so a partly
                        // used deposit still carries the tax breakdown of the full document.
                        if (cassaacconti.Residuo == Tacc.Tcassa.TotaleDocumento)
                        {
                            cassaacconti.CassaAcconto.ListaIva = new ObservableCollection<Cassaiva>();
                            // This full copy runs after the header fields were set above, so those
                            // fields end up holding the source document's values either way.
                            GestioneDB.CopiaProprieta(Tacc.Tcassa, cassaacconti.CassaAcconto);
                            foreach (var Tcassaiva in Tacc.Tcassa.cassaiva)
                            {
                                Cassaiva cassa = new Cassaiva();
                                GestioneDB.CopiaProprieta(Tcassaiva, cassa);
                                cassaacconti.CassaAcconto.ListaIva.Add(cassa);
                            }
                        }
                        else
                        {                            
                            cassaacconti.CassaAcconto.ListaIva = new ObservableCollection<Cassaiva>() { };
                            GestioneDB.CopiaProprieta(Tacc.Tcassa, cassaacconti.CassaAcconto);
                            foreach (var Tcassaiva in Tacc.Tcassa.cassaiva)
                            {
                                Cassaiva cassa = new Cassaiva();
                                GestioneDB.CopiaProprieta(Tcassaiva, cassa);
                                cassaacconti.CassaAcconto.ListaIva.Add(cassa);
                            }
                        }
                    }
                }
            }
            return Cassaaccontilistresidui;
        }

        /// <summary>
        /// Synchronises payment rows with the caller's list for one cash document. Rows are matched
        /// by IdIncasso, and the changes are persisted with a single save at the end.
        /// </summary>
        internal void AggiornaPartiteIncassi(Cassa cassa, ObservableCollection<SospesiNC> listasospesi)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Entries with no amount and no existing payment id have nothing to create or
                // update, so they are skipped.
                foreach (var item in listasospesi.Where(x => x.Importo != 0 || x.IdIncasso != 0))
                {
                    Libreria.Model.partiteincassi i = null;
                    if (item.IdIncasso != 0)
                        i = DNROC.partiteincassi.FirstOrDefault(x => x.Id == item.IdIncasso);
                    // A non-zero IdIncasso that no longer exists in the database also leads here.
                    // A new row is then created in place of the missing one.
                    if (i == null)
                    {
                        i = new Libreria.Model.partiteincassi();
                        i.IdCassa = cassa.Id;
                        i.IdScadenza = item.IdScadenza;
                        i.Data = cassa.DataDocumento;
                        i.Tipo = "D";
                    }
                    // Rows loaded from the database with an empty date take the cash document's
                    // date.
                    if (i.Data.IsNullOrZero()) i.Data = cassa.DataDocumento;
                    i.Importo = item.Utilizzo;
                    // New rows are inserted only when there is usage to record. An existing row is
                    // deleted once its usage drops to zero. Otherwise it is changed in place, and
                    // the context saves that change through its tracking of the loaded entity.
                    if (i.Id == 0)
                    {
                        if(item.Utilizzo != 0)
                            DNROC.partiteincassi.Add(i);
                    }
                    else
                    {
                        if (i.Importo == 0)
                            DNROC.partiteincassi.Remove(i);
                    }
                }

                GestioneDB.Salvadati(DNROC);
            }
        }
    }
}
