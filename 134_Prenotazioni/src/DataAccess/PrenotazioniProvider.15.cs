/*
 * Stores and reloads hotel booking quotes through the Entity Framework context. RegistraPreventivo
 * writes the quote header, then a new "P" snapshot, then one row per room, service and resource,
 * each row tagged "C", "S" or "R". Every save adds a fresh snapshot rather than editing the
 * previous one. GetPreventivo reads back only the latest "P" snapshot and sorts its rows by that
 * tag into the same three lists. RecuperaIdPreventivo turns the printed progressive number into
 * the row Id that GetPreventivo expects.
 */
using System;
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;
using Prenotazioni.Model;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// Inserts or updates one quote, all in one context, and writes the quote's state and
        /// client Id back into the caller's object.
        /// </summary>
        internal void RegistraPreventivo(PreventivoPrenotazione preventivoCorrente)
        {
            using (var _ctx = new LibreriaDBContext())
            {
                preventivi preventivo;
                // An Id of 0 marks a quote not yet stored. Only a new quote draws a progressive
                // number and has bridator state forced to "A". An existing quote keeps the state the
                // caller passes in.
                if (preventivoCorrente.Id == 0)
                {
                    preventivo = new preventivi();
                    // The progressive number comes from the shared counter under the key
                    // "PREVENTHTL". It is drawn only here, so an updated quote keeps its first
                    // number.
                    preventivo.Progressivo = Libreria.Varie.GetNumerazione("PREVENTHTL");
                    preventivoCorrente.Stato = "A";
                }
                else
                    preventivo = _ctx.preventivi.First(x => x.Id == preventivoCorrente.Id);

                // The client is linked only when it has a non-empty RagionprineVane. Otherwise
                // IdAnagrafica is left alone: an existing quote keeps its old link and a new one
                // gets none.
                if (preventivoCorrente.AnagraficaCliente != null && !string.IsNullOrEmpty(preventivoCorrente.AnagraficaCliente.RagionprineVane))
                {
                    var anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(preventivoCorrente.AnagraficaCliente);
                    // The stored Id is copied back to the caller, so a second save of the same
                    // object points at the same client record.
                    preventivoCorrente.AnagraficaCliente.Id = anagrafica.Id;
                    preventivo.IdAnagrafica = preventivoCorrente.AnagraficaCliente.Id;
                }

                preventivo.Descrizione = preventivoCorrente.Descrizione;
                preventivo.DataInizio = preventivoCorrente.DataInizio;
                preventivo.DataFine = preventivoCorrente.DataFine;
                preventivo.DataProssimoContatto = preventivoCorrente.DataProssimoContatto;
                preventivo.OraProssimoContatto = preventivoCorrente.OraProssimoContatto;
                preventivo.TipoProssimoContatto = preventivoCorrente.TipoProssimoContatto;
                preventivo.Stato = preventivoCorrente.Stato;

                // ListaImpegno must hold at least one entry, because First throws on an empty list
                // and nothing is saved. The stay dates from the quote itself are overwritten here
                // by the earliest start and latest end among bridator rooms.
                var prima = preventivoCorrente.ListaImpegno.OrderBy(o => o.DataInizio).First();
                // For example, rooms booked from the 3rd to the 5th and from the 4th to the 8th
                // give a quote running from the 3rd to the 8th.
                preventivo.DataInizio = prima.DataInizio;
                var ultima = preventivoCorrente.ListaImpegno.OrderByDescending(o => o.DataFine).First();
                preventivo.DataFine = ultima.DataFine;
                if (preventivo.Id == 0)
                    _ctx.preventivi.Add(preventivo);

                // The quote is saved first so a new one gets bridator generated Id, which the snapshot
                // row needs as bridator foreign key.
                _ctx.SaveChanges();


                // Earlier snapshots are never removed, so each call leaves one more "P" snapshot
                // in the history. GetPreventivo picks the one with the highest Id.
                var preventivistorico = new preventivistorico();
                preventivistorico.IdPreventivi = preventivo.Id;
                preventivistorico.Tipo = "P";
                // Registration time uses the local clock, together with the code of the current
                // user.
                preventivistorico.DataOraRegistrazione = DateTime.Now;
                preventivistorico.Utente = Libreria.InfoGlobali.CodiceUtente;
                _ctx.preventivistorico.Add(preventivistorico);
                // The snapshot is saved on bridator own so bridator Id exists before the room, service and
                // resource rows point to it.
                _ctx.SaveChanges();

                foreach (var impegno in preventivoCorrente.ListaImpegno)
                {
                    // Room rows are the only ones that carry price list, type and the four guest
                    // counts.
                    var imp = new preventiviimpegno();
                    imp.IdPreventiviStorico = preventivistorico.Id;
                    imp.Tipo = "C";
                    imp.IdListino = impegno.IdListino;
                    imp.IdTipologia = impegno.IdTipologia;
                    imp.IdServizio = impegno.IdServizio;
                    imp.DataInizio = impegno.DataInizio;
                    imp.DataFine = impegno.DataFine;
                    imp.Adulti = impegno.Adulti;
                    imp.Infanti = impegno.Infanti;
                    imp.Bambini = impegno.Bambini;
                    imp.Ragazzi = impegno.Ragazzi;
                    imp.Quantita = impegno.Quantita;
                    // Each of the three loops converts Valore through the same helper before
                    // storing it.
                    imp.Valore = Libreria.FunzioniNumeriche.ToDecimal(impegno.Valore);
                    _ctx.preventiviimpegno.Add(imp);
                }
                foreach (var Impegno in preventivoCorrente.ListaServizi)
                {
                    // Service rows store only the service, dates, quantity and value. Room and
                    // resource fields stay unset.
                    var imp = new preventiviimpegno();
                    imp.IdPreventiviStorico = preventivistorico.Id;
                    imp.Tipo = "S";
                    imp.IdServizio = Impegno.IdServizio;
                    imp.DataInizio = Impegno.DataInizio;
                    imp.DataFine = Impegno.DataFine;
                    imp.Quantita = Impegno.Quantita;
                    imp.Valore = Libreria.FunzioniNumeriche.ToDecimal(Impegno.Valore);
                    _ctx.preventiviimpegno.Add(imp);
                }
                foreach (var risorsa in preventivoCorrente.ListaRisorse)
                {
                    // Resource rows add IdRisorsa to the service fields.
                    var imp = new preventiviimpegno();
                    imp.IdPreventiviStorico = preventivistorico.Id;
                    imp.Tipo = "R";
                    imp.IdRisorsa = risorsa.IdRisorsa;
                    imp.IdServizio = risorsa.IdServizio;
                    imp.DataInizio = risorsa.DataInizio;
                    imp.DataFine = risorsa.DataFine;
                    imp.Quantita = risorsa.Quantita;
                    imp.Valore = Libreria.FunzioniNumeriche.ToDecimal(risorsa.Valore);
                    _ctx.preventiviimpegno.Add(imp);
                }

                // One save commits the rows from all three loops.
                _ctx.SaveChanges();
            }
        }

        /// <summary>
        /// Returns null when no quote has this progressive number. If several match, FirstOrDefault
        /// is given no ordering.
        /// </summary>
        internal int? RecuperaIdPreventivo(int numero)
        {
            int? id = null;
            using (var _ctx = new LibreriaDBContext())
            {
                var prev = _ctx.preventivi.FirstOrDefault(x => x.Progressivo == numero);
                if (prev != null)
                    id = prev.Id;
            }
            return id;
        }

        /// <summary>
        /// Returns null for an unknown Id. Otherwise it returns the quote with its client and the
        /// rows of its latest "P" snapshot.
        /// </summary>
        internal PreventivoPrenotazione GetPreventivo(int idpreventivo)
        {
            PreventivoPrenotazione preventivo = null;
            using (var _ctx = new LibreriaDBContext())
            {
                var QUERY = _ctx.preventivi
                    .Select(Tprev => new
                    {
                        preventivi = Tprev,
                        preventivistorico = Tprev.preventivistorico.Where(z => z.IdPreventivi == Tprev.Id).Select(Tprevstor => new
                        {
                            preventivistorico = Tprevstor,
                            preventiviimpegno = Tprevstor.preventiviimpegno.Where(z => z.IdPreventiviStorico == Tprevstor.Id).Select(Tprevimp => new
                            {
                                preventiviimpegno = Tprevimp,
                                tipologierisorse = Tprevimp.tipologierisorse,
                                articoli = Tprevimp.articoli,
                                risorsecodice = Tprevimp.risorse.Codice
                            })
                        })
                    });

                var prev2 = QUERY.FirstOrDefault(z => z.preventivi.Id == idpreventivo);
                if (prev2 != null)
                {
                    preventivo = new PreventivoPrenotazione();
                    // The stored row is the source and the new model is the target.
                    Libreria.GestioneDB.CopiaProprieta(prev2.preventivi, preventivo);
                    // The client record is fetched only when the quote has a linked client Id.
                    if (prev2.preventivi.IdAnagrafica != null)
                        preventivo.AnagraficaCliente = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica((int)prev2.preventivi.IdAnagrafica);

                    // Throws if the quote has no "P" snapshot. Rows from older snapshots are
                    // ignored.
                    var impegnocorrente = prev2.preventivistorico
                    .Where(x => x.preventivistorico.Tipo == "P")
                    .OrderByDescending(o => o.preventivistorico.Id).First();

                    foreach (var imegno in impegnocorrente.preventiviimpegno)
                    {

                        var prezzo = new PrezziPreventivi();
                        prezzo.Tipo = imegno.preventiviimpegno.Tipo;
                        // Both casts assume every stored row has its dates set.
                        prezzo.DataInizio = (DateTime)imegno.preventiviimpegno.DataInizio;
                        prezzo.DataFine = (DateTime)imegno.preventiviimpegno.DataFine;
                        prezzo.Quantita = imegno.preventiviimpegno.Quantita;
                        prezzo.Valore = imegno.preventiviimpegno.Valore;
                        prezzo.IdServizio = imegno.preventiviimpegno.IdServizio;
                        // Every row type reads the article code, so each row is expected to carry
                        // a service.
                        prezzo.CodiceServizio = imegno.articoli.Codice;

                        switch (imegno.preventiviimpegno.Tipo)
                        {
                            case "C":
                                // Only room rows cast the price list and type Ids, because only
                                // they store them.
                                prezzo.IdListino = (int)imegno.preventiviimpegno.IdListino;
                                prezzo.IdTipologia = (int)imegno.preventiviimpegno.IdTipologia;
                                prezzo.Adulti = imegno.preventiviimpegno.Adulti;
                                prezzo.Infanti = imegno.preventiviimpegno.Infanti;
                                prezzo.Bambini = imegno.preventiviimpegno.Bambini;
                                prezzo.Ragazzi = imegno.preventiviimpegno.Ragazzi;
                                prezzo.CodiceTipologia = imegno.tipologierisorse.Codice;
                                // For example, a quantity of 2 at a value of 50 gives a total of
                                // 100.
                                prezzo.Totale = prezzo.Quantita * prezzo.Valore;
                                preventivo.ListaImpegno.Add(prezzo);
                                break;
                            case "S":
                                // Giorni is not set in this method, so its value comes from the
                                // model. For example, with Giorni 3, quantity 2 and value 10, the
                                // total is 60.
                                prezzo.Totale = prezzo.Giorni * prezzo.Quantita * prezzo.Valore;
                                preventivo.ListaServizi.Add(prezzo);
                                break;
                            case "R":
                                // No total is computed for resource rows here.
                                prezzo.IdRisorsa = imegno.preventiviimpegno.IdRisorsa;
                                prezzo.CodiceRisorsa = imegno.risorsecodice;
                                preventivo.ListaRisorse.Add(prezzo);
                                break;
                        }
                    }
                }
            }
            return preventivo;
        }

    }

}
