/*
 * Deletes a stock movement along with the data attached to it, and answers a few lookups on
 * movements and agents. CancellaMovimento works in stages. It first settles the open item. If the
 * movement has electronic-invoice data, it unlinks and deletes that data in one context. It then
 * clears till data and commissions. Finally, in a second context, it detaches headers and
 * deferred-invoice references before deleting totals, rows and the movement itself. The other
 * methods each open a short-lived context: two read movements flagged as received invoices and one
 * resolves a client's agent.
 */
using Libreria;
using Libreria.Converters;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaStampe.Effetti;
using LibreriaStampe.RegistratoreCassa;
using MovimentiMagazzino.Controlli;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using Libreria.PartiteAperte;
using Libreria.Lista;
using FatturazioneElettronica.Intestazione;
using LibreriaMagazzino.Converters;

using Libreria.ReportDataSetTableAdapters;
using System.Windows;
using MovimentiMagazzino.Windows;


namespace MovimentiMagazzino.DataAccess
{
    public partial class MovimentiMagazzinoProvider
    {

        /// <summary>
        /// Deletes a stock movement with bridator payment item, electronic-invoice data, till data,
        /// commissions and deferred-invoice links. Returns false if totals or rows cannot be
        /// deleted; otherwise the result of the last save.
        /// </summary>
        public bool CancellaMovimento(Movimentimagazzino itemdacanc, bool swpartite, Partite PartitaAperta)
        {
            bool Rit = true;
            // An open item with Id 0 counts as absent. With swpartite set, its effects are deleted
            // before the item itself; otherwise the item is kept and zeroed, using the same "M"
            // code later passed to CancellaDatiRT.
            if (PartitaAperta != null && PartitaAperta.Id != 0)
            {
                if (swpartite)
                {
                    Effetti.CancellaEffetti(PartitaAperta);
                    Partite.CancellaPartita(PartitaAperta.Id);
                }
                else
                    Partite.AzzeraPartita(PartitaAperta.Id, "M");

            }


            if (!FunzioniNumeriche.IsNullOrZero(itemdacanc.IdDatiFe))
            {
                using (var context = new LibreriaDBContext())
                {
                    // Saving this unlink before the deletes means the movement no longer points at
                    // the datife record by the time that record is removed below.
                    var cancella = context.movimentimagazzino.FirstOrDefault(z => z.Id == itemdacanc.Id).IdDatiFe = null;
                    GestioneDB.Salvadati(context);

                    //libero le righe
                    var contextrighe = context.datiferighimovimenti.Where(Tdatiferigo => Tdatiferigo.datifedocumenti.IdDatiFE ==
                       itemdacanc.IdDatiFe).Select(Tdatiferigo =>
                    new { Id = Tdatiferigo.Id }).ToList();

                    // Ids are collected first and each entity is reloaded by Id before Remove;
                    // nothing reaches the database until the save at the end of this block.
                    foreach (var item in contextrighe)
                    {
                        var cancellariga = context.datiferighimovimenti.FirstOrDefault(z => z.Id == item.Id);
                        context.datiferighimovimenti.Remove(cancellariga);

                    }

                    //libero datifedocumento
                    var contextdatifedocumento = context.datifedocumenti.Where(Tdatifedoc => Tdatifedoc.IdDatiFE ==
                itemdacanc.IdDatiFe).Select(Tdatifedoc =>
        new { Id = Tdatifedoc.Id }).ToList();

                    // Documents go after their rows, whose query filtered through them, and before
                    // the datife record whose Id they share as IdDatiFE.
                    foreach (var item in contextdatifedocumento)
                    {
                        var cancellariga = context.datifedocumenti.FirstOrDefault(z => z.Id == item.Id);

                        context.datifedocumenti.Remove(cancellariga);
                    }

                    //cancello i dati fe

                    var contextdatife = context.datife.Where(Tdatife => Tdatife.Id ==
     itemdacanc.IdDatiFe).Select(Tdatife =>
    new { Id = Tdatife.Id }).ToList();
                    foreach (var item in contextdatife)
                    {
                        var cancellariga = context.datife.FirstOrDefault(z => z.Id == item.Id);

                        context.datife.Remove(cancellariga);
                    }

                    // Rit takes this save's result, but it is overwritten again if the movement is
                    // found below.
                    Rit = GestioneDB.Salvadati(context);
                }

            }
            

            // Till data and commissions are removed by movement Id whether or not the movement had
            // FE data.
            DatiRT.CancellaDatiRT("M", itemdacanc.Id);
            CancellaProvvigioni(itemdacanc.Id);

            using (var context1 = new LibreriaDBContext())
            {
                // An FE header pointing at this movement is detached, not deleted.
                var intestaz = context1.tabellafe.FirstOrDefault(x => x.IdMovimentoMagazzino == itemdacanc.Id);

                if (intestaz != null)
                    intestaz.IdMovimentoMagazzino = null;


                //aggiorno le fatture differite
                if (FunzioniNumeriche.IsNullOrZero(itemdacanc.IdFatturaDifferita))
                {
                    // This runs only when the movement has no deferred invoice of its own. Other
                    // movements whose IdFatturaDifferita equals this movement's Id have that link
                    // cleared.
                    var contextid = context1.movimentimagazzino.Where(Tmovmag => Tmovmag.IdFatturaDifferita ==
                       itemdacanc.Id).Select(Tmovmag =>
                   new { Id = Tmovmag.Id }).ToList();
                    foreach (var item in contextid)
                    {
                        var cancella = context1.movimentimagazzino.FirstOrDefault(z => z.Id == item.Id).IdFatturaDifferita = null;
                    }
                }

                var itemmov= context1.movimentimagazzino.FirstOrDefault(z => z.Id == itemdacanc.Id);

                if (itemmov != null)
                {
                    // Totals, then rows, are deleted through the library before the movement. If
                    // either fails, the method returns false at once, while the open-item, FE,
                    // till and commission steps above are already committed.
                    if (!LibreriaMagazzino.MovimentiMagazzino.Cancellatotali(itemmov.Id)) return false;
                    if (!LibreriaMagazzino.MovimentiMagazzino.CancellaRighi(itemmov.Id)) return false;
                    context1.movimentimagazzino.Remove(itemmov);
                    // This one save also persists the header detach and the deferred-invoice
                    // unlinking made above.
                    Rit = GestioneDB.Salvadati(context1);

                }
                // When the movement is not found, Rit still holds true or the result of the FE
                // save.
                return Rit;
            }

        }

        

        internal int ContaDocumentoRicerca()
        {
            int documentiRicercaTrovati = 0;
            string sqlquery = "select COUNT(id) as numero from movimentimagazzino where swFatturaRicevuta = 1";
            using (var _context = new LibreriaDBContext())
            {
                using (var command = _context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sqlquery;
                    _context.Database.OpenConnection();
                    // The timeout is in seconds, so the count may run up to twenty minutes.
                    command.CommandTimeout = 1200;
                    using (var reader = command.ExecuteReader())
                    {
                        // COUNT returns one row even when nothing matches, giving 0 in that case.
                        if (reader.HasRows)
                        {
                            reader.Read();
                            documentiRicercaTrovati = (int)reader["numero"];
                        }
                        reader.Close();

                    }
                }
            }
            return documentiRicercaTrovati;
        }

        public int LeggiDocumentoRicerca()
        {
            int Rit = 0;
            using (var context = new LibreriaDBContext())
            {
                // Returns the Id of a movement flagged as a received invoice, or 0 when none is;
                // with several flagged, no order decides which one.
                var cerca =  context.movimentimagazzino.FirstOrDefault(z => z.swFatturaRicevuta == true);
                if (cerca != null ) Rit = cerca.Id;


            }
            return Rit;
        }


        internal int? CercaAgente(int? idclifor, int? iddestinazione)
        {
            int? rit = null;
            agenticlifor item = null;
            using (var context = new LibreriaDBContext())
            {

                // A destination-specific agent is preferred. For example, with idclifor 5 and
                // iddestinazione 2, a row (5,2) wins; if none exists, any row for client 5 is
                // used. When iddestinazione is null, only the client-wide lookup runs.
                if (iddestinazione!=null) item = context.agenticlifor.FirstOrDefault(x => x.IdClifor == idclifor && x.IdDestinazione==iddestinazione);
                if (item == null) item = context.agenticlifor.FirstOrDefault(x => x.IdClifor == idclifor);
            }
            // The context is already disposed, but item is a loaded entity, so IdAgenti can still
            // be read; null means no agent matched.
            if (item != null) rit = item.IdAgenti;
            return rit;
        }
    }
}
