/*
 * Reads, creates, relinks and deletes bills (effetti), batches (distinte) and the due dates of
 * open items that point to bills. Every method opens its own LibreriaDBContext and either saves or
 * only reads before returning, so no tracked entity survives between calls. LeggiEffetti builds
 * the display models that AggiornaDistinta later takes back, assigning the selected ones to a
 * batch and saving each through AggiornaEffetto. CreaEffetti and AggiornaEffettoClifor store a
 * bill first and then link a due date to its Id through PartiteAperte. ctrEffetti is the check
 * before an open item's bills are removed by CancellaEffetti.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using LibreriaMagazzino.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica.Model;

namespace LibreriaMagazzino
{
    public static class Effetti
    {
        #region Effetti

        /// <summary>
        /// Only the activity and bill type filters go into the database query; the client, date,
        /// printed and batch filters are applied in memory to every bill of the activity. A null
        /// TipoEffettoFiltro means any type, and a null swStampatoFiltro or swDistintaFiltro lets
        /// bills of both kinds through.
        /// </summary>
        public static ObservableCollection<LibreriaMagazzino.Model.Effetti> LeggiEffetti(int IdAttivita,
                                                                  int? IdCliforFiltro,
                                                                  DateTime? DallaDataFiltro,
                                                                  DateTime? AllaDataFiltro,
                                                                  string TipoEffettoFiltro,
                                                                  bool? swStampatoFiltro,
                                                                  bool? swDistintaFiltro)
        {
            ObservableCollection<LibreriaMagazzino.Model.Effetti> Lista = new ObservableCollection<Model.Effetti>();
            int IdClifor = 0;
            if (!FunzioniNumeriche.IsNullOrZero(IdCliforFiltro))
                IdClifor = IdCliforFiltro.Value;

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The projection brings each bill together with its batch, the bank accounts
                // matching the batch's presentation bank, and every due date paired with its open
                // item, so the loop below builds the models from data already materialized by
                // ToList.
                var ListaEffetti = DNROC.effetti.Where(Tef => Tef.IdAziendeAttivita == IdAttivita
                                                        && (TipoEffettoFiltro == null || Tef.TipoEffetto == TipoEffettoFiltro))
                                                .Select(Tef => new
                                                {
                                                    effetto = Tef,
                                                    distinta = Tef.distintaeffetti,
                                                    cc = DNROC.conticorrenti.Where(Tcc => Tcc.Id == Tef.distintaeffetti.BancaPresentazione).ToList(),
                                                    scadenze = Tef.partitescadenze.Select(Tsca => new
                                                    {
                                                        scadenza = Tsca,
                                                        partita = Tsca.partite
                                                    }).ToList()
                                                })
                                                .ToList();

                foreach (var Acq in ListaEffetti)
                {
                    // FILTRI
                    bool swAccetta = true;
                    // A bill is dropped as soon as any one filter rejects it, but all the tests
                    // still run; swAccetta only ever goes from true to false.
                    if (!FunzioniNumeriche.IsNullOrZero(IdCliforFiltro) && Acq.effetto.IdCliente != IdCliforFiltro)
                        swAccetta = false;

                    // Both date bounds are inclusive: a bill whose due date equals DallaDataFiltro
                    // or AllaDataFiltro is kept.
                    if (!FunzioniNumeriche.IsNullOrZero(DallaDataFiltro) && Acq.effetto.DataScadenza < DallaDataFiltro)
                        swAccetta = false;

                    if (!FunzioniNumeriche.IsNullOrZero(AllaDataFiltro) && Acq.effetto.DataScadenza > AllaDataFiltro)
                        swAccetta = false;

                    // A bill counts as printed when bridator number is set, and as batched when it has
                    // a batch Id.
                    if (swStampatoFiltro == false && !FunzioniNumeriche.IsNullOrZero(Acq.effetto.NumeroEffetto))
                        swAccetta = false;

                    // These paired tests leave printed and unprinted bills both accepted when
                    // swStampatoFiltro is null, and the batch pair below works the same way with
                    // swDistintaFiltro.
                    if (swStampatoFiltro == true && FunzioniNumeriche.IsNullOrZero(Acq.effetto.NumeroEffetto))
                        swAccetta = false;

                    if (swDistintaFiltro == false && !FunzioniNumeriche.IsNullOrZero(Acq.effetto.IdDistinta))
                        swAccetta = false;

                    if (swDistintaFiltro == true && FunzioniNumeriche.IsNullOrZero(Acq.effetto.IdDistinta))
                        swAccetta = false;

                    if (swAccetta)
                    {
                        LibreriaMagazzino.Model.Effetti recitem = new LibreriaMagazzino.Model.Effetti();
                        GestioneDB.CopiaProprieta<Libreria.Model.effetti, LibreriaMagazzino.Model.Effetti>(Acq.effetto, recitem);
                        // Defaults for a bill with no unpaid due date: the unpaid marker is hidden
                        // and the create-unpaid action is shown; the loop below swaps them if any
                        // due date is unpaid.
                        recitem.swInsoluto = Visibility.Hidden;
                        recitem.swCreoInsoluto = Visibility.Visible;

                        recitem.ListaScadenze = new ObservableCollection<Scadenze>();

                        if (Acq.scadenze != null)
                        {
                            foreach (var sca in Acq.scadenze)
                            {
                                decimal ImportoScadenza = sca.scadenza.Importo;

                                // The bill amount is the sum of bridator due dates, e.g. 100.00 +
                                // 250.00 gives 350.00.
                                recitem.ImportoEffetto += ImportoScadenza;

                                // Each due date becomes a Scadenze row that mixes fields of the
                                // due date itself with the client, journal entry and document data
                                // of its open item.
                                Scadenze rec = new Scadenze();
                                rec.IdScadenza = sca.scadenza.Id;
                                rec.IdClifor = sca.partita.IdClifor;
                                rec.IdPriman = sca.partita.IdPrimaNota;
                                rec.IdEffetto = sca.scadenza.IdEffetto;
                                rec.TipoClifor = sca.partita.Tipo;
                                rec.DataScadenza = sca.scadenza.Data;
                                rec.DataDocumento = sca.partita.DataDocumento;
                                rec.NumeroDocumento = sca.partita.NumeroDocumento;
                                rec.Descrizione = sca.scadenza.Descrizione;
                                rec.ImportoScadenza = ImportoScadenza;
                                rec.swInsoluta = sca.scadenza.swInsoluta;

                                recitem.ListaScadenze.Add(rec);

                                // One unpaid due date is enough to mark the whole bill unpaid, and
                                // nothing later in the loop sets the flags back.
                                if (rec.swInsoluta == true)
                                {
                                    recitem.swInsoluto = Visibility.Visible;
                                    recitem.swCreoInsoluto = Visibility.Hidden;
                                }

                            }
                        }

                        recitem.Scelta = false;

                        // Batch number and presentation IBAN stay unset for bills without a batch;
                        // the IBAN is read through the batch's own account navigation rather than
                        // from the cc list.
                        if (Acq.distinta!=null && Acq.cc!=null)
                        {
                            recitem.NumeroDistinta = Acq.distinta.NumeroDistinta;
                            recitem.IbanPresentazione = Acq.distinta.conticorrenti.Iban;
                        }

                        // Documenti
                        if (recitem.ListaScadenze != null && recitem.ListaScadenze.Count() != 0 )
                        {
                            if (recitem.ListaScadenze.Count() == 1)
                            {
                                recitem.Documenti = recitem.ListaScadenze.First().DataDocumento.ToShortDateString() + " - " + recitem.ListaScadenze.First().NumeroDocumento.Trim();
                            }
                            else
                            {
                                recitem.Documenti = recitem.ListaScadenze.OrderBy(d => d.DataDocumento).First().DataDocumento.ToShortDateString() + " - " + "Vari";
                            }
                        }


                        // Only accepted bills are added, so the result is an empty collection when
                        // nothing matches.
                        Lista.Add(recitem);

                    }

                }

            }

            return Lista;
        }
        /// <summary>
        /// Walks the open item's due dates in list order and gives each one a bill. With
        /// swraggruppamento true an existing bill of the same activity, client, due date and type
        /// is reused, so several due dates, even from different open items, can share one bill;
        /// otherwise every due date gets a new bill.
        /// </summary>
        public static void CreaEffetti(Libreria.PartiteAperte.Partite PartitaAperta, string tipoeffetto,string iban, bool? swraggruppamento)
        {
            int contascadenze = 0;
            // The count is taken once so the loop can recognise the last due date by comparing it
            // with contascadenze.
            int Qscadenze = PartitaAperta.ListaScadenze.Count();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (Libreria.PartiteAperte.Partitescadenze scadenza in PartitaAperta.ListaScadenze)
                {

                    // Cerco l'effetto
                    Libreria.Model.effetti Teffetto = new Libreria.Model.effetti();

                    // Se raggruppo per effetto
                    if (swraggruppamento == true)
                        Teffetto = (from dati in DNROC.effetti
                                    where dati.IdAziendeAttivita == PartitaAperta.IdAziendaAttivita
                                       && dati.IdCliente == PartitaAperta.IdClifor
                                       && dati.DataScadenza == scadenza.Data
                                       && dati.TipoEffetto == tipoeffetto
                                    select dati).FirstOrDefault();
                    else
                        Teffetto = null;

                    // Se non esiste lo creo
                    if (Teffetto == null)
                    {
                        Teffetto = new Libreria.Model.effetti();
                        Teffetto.IdAziendeAttivita = PartitaAperta.IdAziendaAttivita;
                        Teffetto.IdCliente = PartitaAperta.IdClifor;
                        Teffetto.DataScadenza = scadenza.Data;
                        Teffetto.TipoEffetto = tipoeffetto;
                    }

                    // Imposto l'iban di appoggio
                    Teffetto.BancaAppoggio = iban;

                    // Verifico se sono all'ultima scadenza
                    contascadenze++;

                    // The last due date of the open item marks bridator bill "S", every earlier one
                    // "C". With three due dates the bills get C, C, S in list order; a grouped
                    // bill takes the mark of the last due date that reached it.
                    if (contascadenze == Qscadenze)
                        Teffetto.TipoSaldo = "S";
                    else
                        Teffetto.TipoSaldo = "C";

                    // Salvo l'effetto
                    if(Teffetto.Id == 0)
                        DNROC.effetti.Add(Teffetto);

                    // Saving here, before the due date is updated, gives a new bill bridator database
                    // Id so the due date can refer to it.
                    GestioneDB.Salvadati(DNROC);

                    // Aggiorno la scadenza
                    scadenza.IdEffetto = Teffetto.Id;

                    // The due date's new IdEffetto is persisted by PartiteAperte, not through
                    // DNROC.
                    Libreria.PartiteAperte.AggiornaScadenza(scadenza);

                }

            }

        }
        /// <summary>
        /// An open item may be deleted only if none of bridator linked bills is printed or assigned to a
        /// batch. Items with no linked bills are always deletable.
        /// </summary>
        public static bool ctrEffetti(Libreria.PartiteAperte.Partite Partita)
        {
            // Starts as deletable and can only turn false, so an open item whose due dates all
            // lack a bill returns true.
            bool swEliminabile = true;

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Only due dates that carry a bill Id are checked; the loop keeps going after the
                // first blocking bill.
                foreach (Libreria.PartiteAperte.Partitescadenze scadenza in Partita.ListaScadenze.Where(x => !FunzioniNumeriche.IsNullOrZero(x.IdEffetto)))
                {
                    // First throws when no stored bill has the due date's IdEffetto.
                    Libreria.Model.effetti effetto = DNROC.effetti.First(x => x.Id == scadenza.IdEffetto);

                    if (!FunzioniNumeriche.IsNullOrZero(effetto.NumeroEffetto) || !FunzioniNumeriche.IsNullOrZero(effetto.IdDistinta))
                        swEliminabile = false;

                }

            }

            return swEliminabile;

        }

        /// <summary>
        /// Saves the batch, inserting it when its Id is 0 and updating it otherwise, writes the
        /// stored Id back into distinta, then gives every bill in the list the batch or takes it
        /// away according to Scelta.
        /// </summary>
        public static void AggiornaDistinta(ObservableCollection<LibreriaMagazzino.Model.Effetti> ListaEffetti, Distintaeffetti distinta)
        {

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Recupero la distinta
                Libreria.Model.distintaeffetti recdistinta = null;
                if (distinta.Id == 0)
                    recdistinta = new Libreria.Model.distintaeffetti();
                else
                    recdistinta = DNROC.distintaeffetti.FirstOrDefault(z => z.Id == distinta.Id);

                // Copio le proprieta
                GestioneDB.CopiaProprieta(distinta, recdistinta);

                // Salvo la distinta
                if (distinta.Id == 0)
                    DNROC.distintaeffetti.Add(recdistinta);

                // The save's result decides whether the Id is written back; after a failed save
                // distinta keeps its previous Id, 0 for a new batch.
                bool swsalvataggio = GestioneDB.Salvadati(DNROC);

                if (swsalvataggio)
                {
                    // If the Id is still 0 after a successful save, the batch is removed and added
                    // again with two direct SaveChanges calls before its Id is read.
                    if(recdistinta.Id == 0)
                    {
                        DNROC.distintaeffetti.Remove(recdistinta);
                        DNROC.SaveChanges();
                        DNROC.distintaeffetti.Add(recdistinta);
                        DNROC.SaveChanges();
                    }

                    distinta.Id = recdistinta.Id;

                }

                foreach (LibreriaMagazzino.Model.Effetti effettodasalvare in ListaEffetti)
                {
                    // Every unselected bill in the list gets IdDistinta null, even one that
                    // belonged to a different batch before.
                    if (effettodasalvare.Scelta == true)
                        effettodasalvare.IdDistinta = distinta.Id;
                    else
                        effettodasalvare.IdDistinta = null;

                    // Salvo l'effetto sul DB
                    AggiornaEffetto(effettodasalvare);
                }


            }

        }

        /// <summary>
        /// Clears each due date's link to bridator bill and removes the bill only when the link was
        /// cleared. A bill shared with other due dates is removed too.
        /// </summary>
        public static void CancellaEffetti(Libreria.PartiteAperte.Partite PartitaAperta)
        {

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Cancello l'eventuale effetto recuperato dalla scadenza
                bool sweffetto = true;

                if (PartitaAperta.ListaScadenze != null && PartitaAperta.ListaScadenze.Count() != 0)
                {
                    // Removals are only staged inside the loop; the single save after it commits
                    // them all together.
                    foreach(Libreria.PartiteAperte.Partitescadenze scadenza in PartitaAperta.ListaScadenze.Where(x => !FunzioniNumeriche.IsNullOrZero(x.IdEffetto)))
                    {
                        // Cancello il riferimento all'effetto nella scadenza
                        sweffetto = Libreria.PartiteAperte.AzzeraScadenzaEffetto(scadenza.Id);

                        // Cancello l'effetto
                        if (sweffetto)
                        {
                            // Recupero l'effetto
                            Libreria.Model.effetti recort1 = DNROC.effetti.First(x => x.Id == scadenza.IdEffetto);

                            DNROC.effetti.Remove(recort1);

                        }

                    }

                    // When the open item has no due dates nothing is saved.
                    Libreria.GestioneDB.Salvadati(DNROC);
                }

            }
        }

        /// <summary>
        /// Removes one bill by Id; this method itself does not clear the due dates that point to
        /// it.
        /// </summary>
        public static void CancellaEffetto(int ideffetto)
        {

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Recupero l'effetto
                Libreria.Model.effetti recort1 = DNROC.effetti.First(x => x.Id == ideffetto);

                if (recort1 != null)
                    DNROC.effetti.Remove(recort1);

                Libreria.GestioneDB.Salvadati(DNROC);
            }

        }

        /// <summary>
        /// Moves the given due date's bill to another client, and does nothing when the client is
        /// already the same. Without grouping the bill is changed in place, so every due date
        /// sharing it moves too; with grouping only the given due date is relinked to a bill of the
        /// new client with the same activity, due date and type.
        /// </summary>
        public static void AggiornaEffettoClifor(int? ideffetto, int idcliente,int idscadenza,bool? swraggruppamento)
        {

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Aggiorno l'effetto o creo un nuovo effetto se raggruppati
                Libreria.Model.effetti effetto = DNROC.effetti.First(x => x.Id == ideffetto);

                if (effetto.IdCliente != idcliente)
                {

                    if(swraggruppamento == true)
                    {
                        // Verifico se esiste
                        Libreria.Model.effetti Teffetto = new Libreria.Model.effetti();

                        // The lookup keeps the old bill's activity, due date and type and swaps
                        // only the client, so the due date joins a bill the new client may already
                        // have.
                        Teffetto = (from dati in DNROC.effetti
                                    where dati.IdAziendeAttivita == effetto.IdAziendeAttivita
                                       && dati.IdCliente == idcliente
                                       && dati.DataScadenza == effetto.DataScadenza
                                       && dati.TipoEffetto == effetto.TipoEffetto
                                    select dati).FirstOrDefault();

                        if(Teffetto == null)
                        {
                            // Creo il nuovo effetto
                            Teffetto = new Libreria.Model.effetti();
                            // A new bill inherits bank and balance type from the old one, so only
                            // the client differs.
                            Teffetto.IdAziendeAttivita = effetto.IdAziendeAttivita;
                            Teffetto.IdCliente = idcliente;
                            Teffetto.DataScadenza = effetto.DataScadenza;
                            Teffetto.TipoEffetto = effetto.TipoEffetto;
                            Teffetto.BancaAppoggio = effetto.BancaAppoggio;
                            Teffetto.TipoSaldo = effetto.TipoSaldo;

                            DNROC.effetti.Add(Teffetto);

                            // The new bill is saved first so bridator Id exists before the due date is
                            // re-linked.
                            GestioneDB.Salvadati(DNROC);

                            // Inside these lambdas Teffetto is the lambda parameter, a row of the
                            // old bill's Id, not the new bill declared above; the query pairs the
                            // old bill with the due dates that point to it.
                            var ListaEffetti = DNROC.effetti.Where(Teffetto => Teffetto.Id == effetto.Id)
                                                       .Select(Teffetto => new
                                                       {
                                                           id = Teffetto.Id,
                                                           scadenze = DNROC.partitescadenze.Where(Tsca => Tsca.IdEffetto == Teffetto.Id)
                                                                      .Select(Tsca => new
                                                                      {
                                                                          scadenza = Tsca
                                                                      }).ToList()
                                                       }).ToList();

                            foreach(var item in ListaEffetti)
                            {
                                // The old bill is marked for removal only when no due date points
                                // to it any more.
                                if(item.scadenze==null || item.scadenze.Count()==0)
                                {
                                    var efftemp = DNROC.effetti.First(x => x.Id == item.id);
                                    DNROC.effetti.Remove(efftemp);
                                }
                            }



                        }

                        // The due date is relinked whether the target bill was found or just
                        // created, and the change is persisted through PartiteAperte rather than
                        // DNROC.
                        Libreria.PartiteAperte.Partitescadenze scadenza = Libreria.PartiteAperte.GetScadenza(idscadenza);
                        scadenza.IdEffetto = Teffetto.Id;
                        Libreria.PartiteAperte.AggiornaScadenza(scadenza);

                    }
                    else
                    {
                        // Aggiorno l'effetto col nuovo cliente
                        effetto.IdCliente = idcliente;

                        // The client change is saved with SaveChanges directly.
                        DNROC.SaveChanges();

                    }

                }


            }

        }

        #endregion

        #region iban

        /// <summary>
        /// Returns the IBAN of an account with the given registry Id, or an empty string when there
        /// is none; with several accounts no order picks which one.
        /// </summary>
        public static string LeggiIbanAzienda(int idanagrafica)
        {
            string iban = string.Empty;

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var Conto = DNROC.conticorrenti.FirstOrDefault(x => x.IdAnagrafica == idanagrafica);

                if (Conto != null)
                    iban = Conto.Iban;

            }

            return iban;

        }

        #endregion

        /// <summary>
        /// Moves a bill to a new due date and saves only when the date actually changes; the due
        /// dates linked to the bill are not updated here.
        /// </summary>
        public static void AggiornaEffettoScadenza(int? ideffetto,DateTime datascadenza)
        {

            // Effetto
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Verifico se esiste l'effetto
                Libreria.Model.effetti Teffetto = DNROC.effetti.First(x => x.Id == ideffetto);

                // Aggiorno la data dell'effetto
                if (Teffetto.DataScadenza != datascadenza)
                {
                    // The grouping lookups in CreaEffetti and AggiornaEffettoClifor match on
                    // DataScadenza, so after this change the bill is found under the new date.
                    Teffetto.DataScadenza = datascadenza;

                    DNROC.SaveChanges();
                }

            }

        }

        /// <summary>
        /// Inserts the bill when bridator Id is 0, otherwise overwrites the stored one, then writes back
        /// the assigned Id.
        /// </summary>
        public static void AggiornaEffetto(LibreriaMagazzino.Model.Effetti recitem)
        {

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Recupero l'effetto
                Libreria.Model.effetti effetto = null;
                // First throws when a non-zero Id has no stored bill.
                if (recitem.Id == 0)
                    effetto = new Libreria.Model.effetti();
                else
                    effetto = DNROC.effetti.First(x => x.Id == recitem.Id);

                // Copio le proprieta
                Libreria.GestioneDB.CopiaProprieta(recitem, effetto);

                // Salvo l'effetto
                if (effetto.Id == 0)
                    DNROC.effetti.Add(effetto);

                // SaveChanges assigns the new Id on insert, which is why the Id is copied back
                // only after it.
                DNROC.SaveChanges();

                // Aggiorno l'id dell'effetto
                recitem.Id = effetto.Id;


            }

        }

        /// <summary>
        /// Unlike the list overload, this one only updates an already stored batch and changes no
        /// bill.
        /// </summary>
        public static void AggiornaDistinta(LibreriaMagazzino.Model.Distintaeffetti distinta)
        {

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Recupero la distinta
                Libreria.Model.distintaeffetti recdistinta = DNROC.distintaeffetti.FirstOrDefault(z => z.Id == distinta.Id);

                // Copio le proprieta
                GestioneDB.CopiaProprieta(distinta, recdistinta);

                // Salvo la distinta
                Libreria.GestioneDB.Salvadati(DNROC);

                DNROC.SaveChanges();
            }

        }
        /// <summary>
        /// Detaches every bill from the batch before removing it, so bills and batch removal go out
        /// in the same save and no bill keeps the deleted batch's Id.
        /// </summary>
        public static  void CancellaDistinta(int iddistinta)
        {
             using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                // Recupero gli effetti
                var Elenco = DNROC.effetti.Where(x=>x.IdDistinta == iddistinta);
                // Enumerating the query loads the bills into the context, so setting IdDistinta to
                // null is tracked and saved with the removal.
                foreach(Libreria.Model.effetti effetb in Elenco)
                {
                    effetb.IdDistinta = null;
                }
                    
                // Recupero la distinta
                Libreria.Model.distintaeffetti recdistinta = DNROC.distintaeffetti.First(x => x.Id == iddistinta);

                // Cancello la distinta
                DNROC.distintaeffetti.Remove(recdistinta);

                // Salvo
                Libreria.GestioneDB.Salvadati(DNROC);

            }
        }

        #region Scadenza

        /// <summary>
        /// Looks for a due date of the same activity and client whose date equals the bill's due
        /// date; the value returned is that due date's Id, or 0 when none matches, even though the
        /// variable is named IdEffetto.
        /// </summary>
        public static int AssociaScadenza(LibreriaMagazzino.Model.Effetti EffettoCorrente)
        {
            int IdEffetto = 0;

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var ListaEffetti = DNROC.partitescadenze.Where(Tpa => Tpa.partite.IdAziendaAttivita == EffettoCorrente.IdAziendeAttivita 
                                                                   && Tpa.partite.IdClifor == EffettoCorrente.IdCliente
                                                                   && Tpa.Data == EffettoCorrente.DataScadenza)
                                           .Select(Tpa => new { id = Tpa.Id });

                // With several matching due dates no ordering decides which one FirstOrDefault
                // returns.
                var PrimaScadenza = ListaEffetti.FirstOrDefault();
                if (PrimaScadenza != null)
                    IdEffetto = PrimaScadenza.id;

            }

            return IdEffetto;
        }

        #endregion

    }
}
