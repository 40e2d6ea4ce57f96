/*
 * Data-access helpers for cash documents ("cassa"). Each method opens its own LibreriaDBContext
 * and disposes it before returning, so no tracked entities carry over between calls and the
 * methods can be called in any order. The first method builds a list of deposits linked to a
 * booking that are still unused, computing how much of each has been consumed by other documents.
 * The writers update a deposit amount, add a deposit detail row, stamp charges with a document id
 * and sync settlement rows per due date. The last three methods are read-only existence checks.
 * The writers save through GestioneDB.Salvadati, except AggiornaCaparra, which calls SaveChanges
 * directly.
 */
using CassaHotel.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Libreria.PartiteAperte;
using System.Collections.Generic;
using System.Linq;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {
        /// <summary>
        /// Restituisce un elenco di Cassaacconti per l'utilizzo successivo a saldo (solo con caparre non utilizzate)
        /// </summary>
        /// <param name="idcassa"></param>
        /// <returns></returns>
        internal System.Collections.ObjectModel.ObservableCollection<Model.Cassaacconti> CaricaCaparre(int idcassa)
        {
            System.Collections.ObjectModel.ObservableCollection<Model.Cassaacconti> listacassaacconti = new System.Collections.ObjectModel.ObservableCollection<Model.Cassaacconti>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only deposits of this document that are tied to a booking are read. Include
                // loads the document header and its detail rows in the same query, so the loop can
                // read them without further queries.
                foreach (var caparra in db.cassaacconti.Include("cassa").Include("cassadettaglio").Where(x => x.IdCassa == idcassa && x.IdPrenotazione != null))
                {
                    Model.Cassa cassa = new Model.Cassa();
                    cassa.DataDocumento = caparra.cassa.DataDocumento;
                    cassa.NumeroDocumento = caparra.cassa.NumeroDocumento;
                    Model.Cassaacconti res = new Model.Cassaacconti();
                    res.Id = caparra.Id;
                    res.CassaAcconto = cassa;
                    res.Importo = caparra.Importo;
                    res.Utilizzato = decimal.Zero;
                    if (caparra.cassadettaglio != null)
                        res.Utilizzato = caparra.cassadettaglio.Where(x => x.IdCassa != idcassa).Select(x => x.Valore).Sum().Value;
                    res.Residuo = res.Importo - res.Utilizzato;
                    // Only untouched deposits are returned. For example, Importo 100 with 30 used
                    // elsewhere gives Residuo 70, but the deposit is dropped, so every returned
                    // item has Residuo equal to Importo.
                    if (res.Utilizzato == decimal.Zero) listacassaacconti.Add(res);
                }
            }

            return listacassaacconti;
        }

        /// <summary>
        /// Aggiorna il valore di un acconto di cassa
        /// </summary>
        /// <param name="idcassaacconti"></param>
        internal void AggiornaCaparra(int idcassaacconti, decimal? importo)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // A missing id is silently ignored and nothing is saved.
                var record = db.cassaacconti.FirstOrDefault(x => x.Id == idcassaacconti);
                if (record != null)
                {
                    // The caller must pass a value when the record exists, because Value on a null
                    // importo throws InvalidOperationException.
                    record.Importo = importo.Value;
                    db.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Aggiorna la riga su cassadettaglio per l'acconto nel caso di fattura
        /// </summary>
        /// <param name="cassa"></param>
        /// <param name="cassaacconti"></param>
        internal void AggiornaCassaDettaglioAcconto(Model.Cassa cassa, Model.Cassaacconti cassaacconti)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var record = db.cassa.FirstOrDefault(x => x.Id == cassa.Id);
                if (record == null) return;

                // Only the first detail row is considered. If one already exists, it is left
                // unchanged, so the deposit link and the value are written only when the document
                // has no detail row yet.
                var dettaglio = record.cassadettaglio.FirstOrDefault();
                if (dettaglio == null)
                {
                    dettaglio = new Libreria.Model.cassadettaglio();
                    dettaglio.IdCassa = cassa.Id;
                    dettaglio.IdCassaAcconti = cassaacconti.Id;
                    dettaglio.Tipo = "A";
                    dettaglio.Valore = cassa.TotaleDocumento;
                }
                // Only a newly built row still has Id 0, so only that row is added; an existing
                // row needs no Add.
                if (dettaglio.Id == 0) db.cassadettaglio.Add(dettaglio);

                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Aggiorna il rimando dall'evento ad addebitiperiodici alle righe cassadettaglio
        /// </summary>
        /// <param name="idcassa"></param>
        /// <param name="listadettaglimodificati"></param>
        internal void AggiornaAddebitiEvento(int idcassa, IEnumerable<Model.Cassadettaglio> listadettaglimodificati)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var dettaglio in listadettaglimodificati)
                {
                    // Each modified detail points to one charge through IdAddebitoEvento. Details
                    // whose charge is not found are skipped, and all updates are saved together
                    // after the loop.
                    var riga = db.addebiti.FirstOrDefault(z => z.Id == dettaglio.IdAddebitoEvento);
                    if (riga != null) riga.IdCassa = idcassa;
                }
                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Aggiorna le partite in base alle scadenze originali
        /// </summary>
        internal void AggiornaPartite(CassaHotel.Model.Cassa cassa, System.Collections.ObjectModel.ObservableCollection<Libreria.PartiteAperte.Scadenze> listascadenze)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var scadenza in listascadenze)
                {
                    var riga = db.partiteincassi.FirstOrDefault(x => x.IdScadenza == scadenza.IdScadenza && x.IdCassa == cassa.Id);
                    // A due date with both amount and discount at zero means no settlement, so any
                    // existing row for this document is deleted and no new one is created.
                    if (scadenza.Importo == decimal.Zero && scadenza.Abbuono == decimal.Zero)
                    {
                        if (riga != null) db.Remove(riga);
                        continue;
                    }
                    if (riga == null)
                    {
                        riga = new Libreria.Model.partiteincassi();
                        riga.IdScadenza = scadenza.IdScadenza;
                        riga.Data = cassa.DataDocumento;
                        // A description of up to 50 characters is kept as is. A 60-character one
                        // becomes Substring(0, 49), which is 49 characters; null or empty values
                        // are copied unchanged.
                        if (!string.IsNullOrEmpty(cassa.Descrizione)) riga.Descrizione = cassa.Descrizione.Length <= 50 ? cassa.Descrizione : cassa.Descrizione.Substring(0, 49);
                        else riga.Descrizione = cassa.Descrizione;
                        riga.Tipo = "D";
                        riga.IdCassa = cassa.Id;
                    }
                    // Amount and discount are overwritten on both new and existing rows, so the
                    // row always mirrors the passed due date.
                    riga.Importo = scadenza.Importo;
                    riga.Abbuono = scadenza.Abbuono;
                    // New rows are added here, and the single save after the loop writes the
                    // inserts, updates and removals together.
                    if (riga.Id == 0) db.partiteincassi.Add(riga);
                }
                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Verifica se la cassa è stampata anche su altriprogrammi (tabellafe)
        /// </summary>
        /// <param name="idcassa"></param>
        /// <returns></returns>
        internal bool PresenzaTabellaFE(int idcassa)
        {
            bool res = false;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // True when any tabellafe row has this document as IdProvenienza with Provenienza
                // "H".
                if (db.tabellafe.FirstOrDefault(x => x.IdProvenienza == idcassa && x.Provenienza == "H") != null) res = true;
            }
            return res;
        }

        /// <summary>
        /// Verifica se la cassa è utilizzata come acconto su cassa immediata
        /// </summary>
        /// <param name="idcassa"></param>
        /// <returns></returns>
        internal bool UtilizzataInDifferita(int idcassa)
        {
            bool res = false;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // True as soon as any detail row names this document as IdCassaDifferita.
                var recordcd = db.cassadettaglio.FirstOrDefault(z => z.IdCassaDifferita == idcassa);
                if (recordcd != null) res = true;
            }
            return res;
        }

        /// <summary>
        /// Verifica se la cassa ha un acconto utilizzato a saldo
        /// </summary>
        /// <param name="idcassa"></param>
        /// <returns></returns>
        internal bool UtilizzataASaldo(int idcassa, out decimal? valore)
        {
            valore = null;
            bool res = false;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only the first deposit row of the document is checked; other deposit rows of the
                // same document are not summed.
                var recordca = db.cassaacconti.FirstOrDefault(z => z.IdCassa == idcassa);
                if (recordca != null)
                {
                    // When no detail row uses the deposit, the database sum comes back null, so
                    // the method returns false and valore stays null. A sum that is exactly zero
                    // still returns true.
                    var tot = db.cassadettaglio.Where(z => z.IdCassaAcconti == recordca.Id).Sum(z => z.Valore);
                    if (tot.HasValue)
                    {
                        valore = tot;
                        res = true;
                    }
                }
            }
            return res;
        }
    }
}
