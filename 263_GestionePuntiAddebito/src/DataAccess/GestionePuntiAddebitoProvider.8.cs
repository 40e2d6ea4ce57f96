/*
 * Turns a sales point's bill into stored till data, or moves its charges to a booking member, and
 * also reloads a stored bill and saves customer/supplier records. Each public method opens its own
 * LibreriaDBContext, finds or builds entity records, and moves values between the screen models
 * and the entities with CopiaProprieta. Changes are written by one SaveChanges at the end of each
 * method, so a failure earlier in a method writes nothing. AggiornaCassa,
 * AggiornaAddebitoFuoriProduzione and AggiornaAddebitiClientiCasa end by setting Stato on the
 * gestionepuntiaddebito row whose Id is GestionePuntiAddebitoCorrente.Id, and that row must exist.
 * CaricaConto is the read side: it rebuilds CassaCorrente and its ListaIncassi from a stored cassa
 * row.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Linq;
using GestioneAnagrafica.Model;
using GestionePuntiAddebito.Model;
using System.Collections.ObjectModel;

namespace GestionePuntiAddebito.DataAccess
{
    public partial class GestionePuntiAddebitoProvider
    {
        // ***************************************** Riversamento punti addebito in cassa ***********************************
        public void AggiornaCassa(GestionePuntiAddebito.Model.ParametriGestione TParametriGestione, string stato)
        {
            // The context lives only for this call, so every entity below is tracked by it and
            // saved together at the end.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The IdCassa lookup picks the path: no matching row means a full new bill is
                // built; a found row means only its payments are redone.
                Libreria.Model.cassa recordcassa = db.cassa.FirstOrDefault(z => z.Id == TParametriGestione.GestionePuntiAddebitoCorrente.IdCassa);

                if (recordcassa == null)
                {
                    recordcassa = new Libreria.Model.cassa();
                    db.cassa.Add(recordcassa);
                    // Date and user are set on the model before the copy so they reach the new row
                    // through CopiaProprieta, and the caller's model keeps them too.
                    TParametriGestione.CassaCorrente.DataRegistrazione = DateTime.Now;
                    TParametriGestione.CassaCorrente.Utente = InfoGlobali.CodiceUtente;
                    Libreria.GestioneDB.CopiaProprieta<GestionePuntiAddebito.Model.Cassa, Libreria.Model.cassa>(TParametriGestione.CassaCorrente, recordcassa);

                    // When a percentage discount exists but is not shown as a separate figure, the
                    // header discount is zeroed; under the same flag each line below lowers its
                    // own unit price by its ScontoEvidenziato.
                    if (!TParametriGestione.CassaCorrente.ScontoPercentuale.IsNullOrZero() && !TParametriGestione.CassaCorrente.swScontoEvidenziato)
                    {
                        recordcassa.Sconto = 0.0M;
                    }
                    // An unpaid amount with no booking member on the sales point leaves the bill
                    // with no paying member.
                    if (!TParametriGestione.CassaCorrente.CorrispettivoNonPagato.IsNullOrZero() && TParametriGestione.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti == null)
                        recordcassa.IdComponentePagante = null;

                    foreach (GestionePuntiAddebito.Model.Cassadettaglio record in TParametriGestione.CassaCorrente.ListaDettaglio)
                    {
                        // Descriptions longer than 60 characters are cut on the caller's model
                        // object itself, so the shortened text is also what the caller sees
                        // afterwards.
                        if (!string.IsNullOrEmpty(record.Descrizione) && record.Descrizione.Length > 60)
                            record.Descrizione = record.Descrizione.Substring(0, 60);

                        Libreria.Model.cassadettaglio Rigo = new Libreria.Model.cassadettaglio();
                        Libreria.GestioneDB.CopiaProprieta<GestionePuntiAddebito.Model.Cassadettaglio, Libreria.Model.cassadettaglio>(record, Rigo);

                        // Example: ValoreUnitario 10, ScontoEvidenziato 2, Quantita 3 gives a unit
                        // price of 8 and a line Valore of 24.
                        if (!record.ScontoEvidenziato.IsNullOrZero() && !TParametriGestione.CassaCorrente.swScontoEvidenziato)
                        {
                            Rigo.ValoreUnitario = Rigo.ValoreUnitario - record.ScontoEvidenziato.Value;
                            Rigo.Valore = Rigo.Quantita * Rigo.ValoreUnitario;
                        }

                        recordcassa.cassadettaglio.Add(Rigo);
                    }

                    // Deposits are only drawn when the bill carries a card Id.
                    if (!TParametriGestione.CassaCorrente.IdCarta.IsNullOrZero())
                    {
                        // Takes every deposit whose own bill has the same card, together with the
                        // detail rows already linked to that deposit.
                        var ListaAcconti = from acconto in db.cassaacconti
                                           where acconto.cassa.IdCarta == TParametriGestione.CassaCorrente.IdCarta
                                           select new { Tacconto = acconto, utilizzi = from tcassa in acconto.cassadettaglio select tcassa };

                        // Deposits on the same card are drawn in query order until the bill total
                        // is covered; each one gives only what is left after bridator earlier uses.
                        // Example: total 100, deposits with 30 and 90 free give rows of 30 and 70,
                        // then the loop stops.
                        decimal TotaleCorrente = recordcassa.TotaleDocumento.Value;
                        foreach (var record in ListaAcconti)
                        {
                            // The free amount is the deposit less the sum of Valore over its
                            // existing uses; deposits already used up are skipped.
                            decimal Disponibile = record.Tacconto.Importo - record.utilizzi.Sum(z => z.Valore).ToDecimal();
                            if (Disponibile > 0)
                            {
                                Libreria.Model.cassadettaglio TRigoCassa = new Libreria.Model.cassadettaglio();
                                TRigoCassa = new Libreria.Model.cassadettaglio();
                                // Tipo "A" marks the row as a deposit use, and IdCassaAcconti ties
                                // it to the deposit it draws from.
                                TRigoCassa.Tipo = "A";
                                TRigoCassa.IdCassaAcconti = record.Tacconto.Id;
                                if (Disponibile >= TotaleCorrente)
                                    TRigoCassa.Valore = TotaleCorrente;
                                else
                                    TRigoCassa.Valore = Disponibile;

                                // TotaleDocumento must have a value for this path; the remaining
                                // total falls by what this row takes.
                                TotaleCorrente = TotaleCorrente - TRigoCassa.Valore.Value;

                                recordcassa.cassadettaglio.Add(TRigoCassa);
                            }
                            // If the deposits run out first, the loop ends with part of the total
                            // still open and no further rows.
                            if (TotaleCorrente == 0)
                                break;
                        }
                    }

                    // VAT summary lines are copied one to one onto the new bill.
                    foreach (var record in TParametriGestione.CassaCorrente.ListaIva)
                    {
                        Libreria.Model.cassaiva TRigo = new Libreria.Model.cassaiva();
                        Libreria.GestioneDB.CopiaProprieta<GestionePuntiAddebito.Model.Cassaiva, Libreria.Model.cassaiva>(record, TRigo);

                        recordcassa.cassaiva.Add(TRigo);
                    }

                    //gestione incassi nel caso di CEO
                    bool Ceo = false;
                    // With an unpaid amount the payment list is replaced by an empty one, so the
                    // payment branch further down adds no rows for this bill.
                    if (!TParametriGestione.CassaCorrente.CorrispettivoNonPagato.IsNullOrZero())
                        Ceo = true;
                    if (Ceo)
                        TParametriGestione.CassaCorrente.ListaIncassi = new ObservableCollection<GestionePuntiAddebito.Model.Cassaincassi>();
                    //fine gestione incassi CEO

                    int IdPrenotazioniComponenti = TParametriGestione.DGRistoCorrente.IdPrenotazioniComponente.Value;
                    if (TParametriGestione.OspiteCamera != null)
                        IdPrenotazioniComponenti = TParametriGestione.OspiteCamera.Id;
                    if (TParametriGestione.EntitaCorrente != null)
                        IdPrenotazioniComponenti = TParametriGestione.EntitaCorrente.Id;

                    // Existing charges are looked up by Id and attached to the new bill; Ids with
                    // no row are skipped without error.
                    foreach (GestionePuntiAddebito.Model.Addebiti record in TParametriGestione.CassaCorrente.ListaAddebiti)
                    {
                        Libreria.Model.addebiti TRigoAddebiti = db.addebiti.FirstOrDefault(z => z.Id == record.Id);
                        if (TRigoAddebiti != null)
                        {
                            // The helper sets member and bill first; discounts are then taken from
                            // the model because the stored row may hold older values.
                            AggiornaCassaAddebiti(TRigoAddebiti, IdPrenotazioniComponenti, recordcassa);
                            TRigoAddebiti.Sconto = record.Sconto;
                            TRigoAddebiti.ScontoEvidenziato = record.ScontoEvidenziato;
                        }
                    }
                    // Cover and service charges do not exist yet, so they are created from the
                    // model and attached through the bill's own charge collection.
                    if (TParametriGestione.AddebitoCoperto != null)
                    {
                        Libreria.Model.addebiti TRigoAddebiti = new Libreria.Model.addebiti();
                        Libreria.GestioneDB.CopiaProprieta<GestionePuntiAddebito.Model.Addebiti, Libreria.Model.addebiti>(TParametriGestione.AddebitoCoperto, TRigoAddebiti);
                        AggiornaCassaAddebiti(TRigoAddebiti, IdPrenotazioniComponenti, recordcassa);
                        TRigoAddebiti.Sconto = TParametriGestione.AddebitoCoperto.Sconto;
                        TRigoAddebiti.ScontoEvidenziato = TParametriGestione.AddebitoCoperto.ScontoEvidenziato;
                        recordcassa.addebiti.Add(TRigoAddebiti);
                    }
                    if (TParametriGestione.AddebitoServizio != null)
                    {
                        Libreria.Model.addebiti TRigoAddebiti = new Libreria.Model.addebiti();
                        Libreria.GestioneDB.CopiaProprieta<GestionePuntiAddebito.Model.Addebiti, Libreria.Model.addebiti>(TParametriGestione.AddebitoServizio, TRigoAddebiti);
                        AggiornaCassaAddebiti(TRigoAddebiti, IdPrenotazioniComponenti, recordcassa);
                        TRigoAddebiti.Sconto = TParametriGestione.AddebitoServizio.Sconto;
                        TRigoAddebiti.ScontoEvidenziato = TParametriGestione.AddebitoServizio.ScontoEvidenziato;
                        recordcassa.addebiti.Add(TRigoAddebiti);
                    }
                }
                else
                {
                    // The bill already exists: only bridator payments are rebuilt. They are all removed
                    // here and recreated below from ListaIncassi, or replaced by a receivable, so
                    // lines, VAT and charges stay as first saved.
                    var lista = db.cassaincassi.Where(z => z.IdCassa == recordcassa.Id).ToList();
                    // Removed rows are deleted on SaveChanges, in the same save as the
                    // replacements added below.
                    foreach (var item in lista)
                        db.cassaincassi.Remove(item);
                }

                // A customer with an Id and a bill not marked as deferred (false or null) gets an
                // open receivable instead of payment rows.
                if (TParametriGestione.CassaCorrente.ClienteFornitore != null && !TParametriGestione.CassaCorrente.ClienteFornitore.Id.IsNullOrZero()
                    && TParametriGestione.CassaCorrente.swDifferito != true)
                {
                    // The current activity Id is read once from the bill's structure and kept in
                    // the global; First throws if that structure is missing.
                    if (Libreria.InfoGlobali.IdAttivitaCorrente == null)
                        Libreria.InfoGlobali.IdAttivitaCorrente = db.strutturericettive.First(z => z.Id == recordcassa.IdStrutturaRicettiva).IdAttivita;

                    // Tipo "C" and the full document total open the receivable; the document
                    // number is stored as text.
                    Libreria.Model.partite TPartiteApertura = new Libreria.Model.partite()
                    {
                        IdClifor = TParametriGestione.CassaCorrente.ClienteFornitore.Id,
                        IdAziendaAttivita = (short)Libreria.InfoGlobali.IdAttivitaCorrente.Value,
                        DataDocumento = recordcassa.DataDocumento,
                        NumeroDocumento = recordcassa.NumeroDocumento.ToString(),
                        Tipo = "C",
                        Importo = recordcassa.TotaleDocumento.Value,
                        IdCassa = recordcassa.Id,
                        DataDecorrenzaScadenze = recordcassa.DataDocumento,

                    };

                    recordcassa.partite.Add(TPartiteApertura);

                    // One installment due on the document date for the whole total, so the
                    // receivable falls due at once.
                    Libreria.Model.partitescadenze TScadenzaApertura = new Libreria.Model.partitescadenze()
                    {
                        Data = recordcassa.DataDocumento,
                        Descrizione = "1 a rata",
                        Importo = recordcassa.TotaleDocumento.Value,

                    };

                    TPartiteApertura.partitescadenze.Add(TScadenzaApertura);

                }
                else
                {
                    // Payments are copied from ListaIncassi; for an existing bill these replace
                    // the rows removed above.
                    foreach (GestionePuntiAddebito.Model.Cassaincassi record in TParametriGestione.CassaCorrente.ListaIncassi)
                    {
                        Libreria.Model.cassaincassi TRigo = new Libreria.Model.cassaincassi();
                        Libreria.GestioneDB.CopiaProprieta<GestionePuntiAddebito.Model.Cassaincassi, Libreria.Model.cassaincassi>(record, TRigo);

                        recordcassa.cassaincassi.Add(TRigo);
                    }
                }

                // Linking the sales point to the bill and setting the state happen in the same
                // save as the bill itself.
                Libreria.Model.gestionepuntiaddebito recordPuntoAddebito = db.gestionepuntiaddebito.FirstOrDefault(z => z.Id == TParametriGestione.GestionePuntiAddebitoCorrente.Id);
                recordPuntoAddebito.cassa = recordcassa;
                recordPuntoAddebito.Stato = stato;
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Only changes the tracked entity; saving is left to the caller, which also sets discounts
        /// afterwards.
        /// </summary>
        private void AggiornaCassaAddebiti(Libreria.Model.addebiti record, int idprenotazionicomponenti, Libreria.Model.cassa cassa)
        {
            record.IdPrenotazioniComponenti = idprenotazionicomponenti;
            record.cassa = cassa;
        }


        // ***************************************** Riversamento punti addebito in addebito FUORI PRODUZIONE ***********************************
        public void AggiornaAddebitoFuoriProduzione(GestionePuntiAddebito.Model.ParametriGestione TParametriGestione)
        {
            // Each listed charge is moved to EntitaCorrente, which must be set, and flagged as
            // excluded from production; the sales point is then closed with state "C".
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (GestionePuntiAddebito.Model.Addebiti record in TParametriGestione.CassaCorrente.ListaAddebiti)
                {
                    Libreria.Model.addebiti TRigoAddebiti = db.addebiti.FirstOrDefault(z => z.Id == record.Id);
                    if (TRigoAddebiti != null)
                    {
                        TRigoAddebiti.IdPrenotazioniComponenti = TParametriGestione.EntitaCorrente.Id;
                        TRigoAddebiti.swEscludiProduzione = true;
                    }
                }
                Libreria.Model.gestionepuntiaddebito recordPuntoAddebito = db.gestionepuntiaddebito.FirstOrDefault(z => z.Id == TParametriGestione.GestionePuntiAddebitoCorrente.Id);
                recordPuntoAddebito.Stato = "C";
                db.SaveChanges();
            }
        }

        // ***************************************** Riversamento punti addebito in addebito CLIENTI CASA ***********************************
        public void AggiornaAddebitiClientiCasa(GestionePuntiAddebito.Model.ParametriGestione TParametriGestione)
        {
            // The exclusion flag follows EntitaCorrente; when no entity is set it is false and
            // existing charges below lose any earlier flag.
            bool swEscludiProduzione = false;
            if (TParametriGestione.EntitaCorrente != null && TParametriGestione.EntitaCorrente.swEscludiProduzione == true)
                swEscludiProduzione = true;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // With an in-memory charge list only those charges are moved, and their discounts
                // and voucher are updated from the model.
                if (TParametriGestione.CassaCorrente != null && TParametriGestione.CassaCorrente.ListaAddebiti != null)
                {
                    foreach (GestionePuntiAddebito.Model.Addebiti record in TParametriGestione.CassaCorrente.ListaAddebiti)
                    {
                        Libreria.Model.addebiti TRigoAddebiti = db.addebiti.FirstOrDefault(z => z.Id == record.Id);
                        if (TRigoAddebiti != null)
                        {
                            TRigoAddebiti.IdPrenotazioniComponenti = TParametriGestione.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti;
                            TRigoAddebiti.Sconto = record.Sconto;
                            TRigoAddebiti.ScontoEvidenziato = record.ScontoEvidenziato;
                            TRigoAddebiti.swEscludiProduzione = swEscludiProduzione;
                            // A voucher number is stored as text only when it is non-zero;
                            // otherwise the charge keeps its current Buono.
                            if (!TParametriGestione.NumeroBuono.IsNullOrZero())
                                TRigoAddebiti.Buono = TParametriGestione.NumeroBuono.ToString();
                        }
                    }
                }
                else
                {
                    // Without an in-memory list, every charge of this sales point is moved to bridator
                    // booking member, but only when one is set.
                    if (TParametriGestione.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti != null)
                    {
                        // The query returns tracked rows, so the changes made in the loop are
                        // written by the single save below.
                        foreach (Libreria.Model.addebiti record in db.addebiti.Where(x => x.IdGestionePuntiAddebito == TParametriGestione.GestionePuntiAddebitoCorrente.Id))
                        {
                            record.IdPrenotazioniComponenti = TParametriGestione.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti;
                        }
                    }
                }

                // Cover and service charges are added straight to the charge table for the booking
                // member, with no bill attached.
                if (TParametriGestione.AddebitoCoperto != null)
                {
                    Libreria.Model.addebiti TRigoAddebiti = new Libreria.Model.addebiti();
                    Libreria.GestioneDB.CopiaProprieta<GestionePuntiAddebito.Model.Addebiti, Libreria.Model.addebiti>(TParametriGestione.AddebitoCoperto, TRigoAddebiti);
                    TRigoAddebiti.IdPrenotazioniComponenti = TParametriGestione.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti;
                    TRigoAddebiti.swEscludiProduzione = swEscludiProduzione;
                    if (!TParametriGestione.NumeroBuono.IsNullOrZero())
                        TRigoAddebiti.Buono = TParametriGestione.NumeroBuono.ToString();
                    db.addebiti.Add(TRigoAddebiti);
                }
                if (TParametriGestione.AddebitoServizio != null)
                {
                    Libreria.Model.addebiti TRigoAddebiti = new Libreria.Model.addebiti();
                    Libreria.GestioneDB.CopiaProprieta<GestionePuntiAddebito.Model.Addebiti, Libreria.Model.addebiti>(TParametriGestione.AddebitoServizio, TRigoAddebiti);
                    TRigoAddebiti.IdPrenotazioniComponenti = TParametriGestione.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti;
                    TRigoAddebiti.swEscludiProduzione = swEscludiProduzione;
                    if (!TParametriGestione.NumeroBuono.IsNullOrZero())
                        TRigoAddebiti.Buono = TParametriGestione.NumeroBuono.ToString();
                    db.addebiti.Add(TRigoAddebiti);
                }

                Libreria.Model.gestionepuntiaddebito recordPuntoAddebito = db.gestionepuntiaddebito.FirstOrDefault(z => z.Id == TParametriGestione.GestionePuntiAddebitoCorrente.Id);
                // The sales point is closed with state "C" whichever mode was used above.
                recordPuntoAddebito.Stato = "C";
                db.SaveChanges();
            }
        }

        // ***************************************** Carica dati conto ***************************
        public void CaricaConto(GestionePuntiAddebito.Model.ParametriGestione TParametriGestione)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // With no stored bill the method returns and leaves CassaCorrente as it was.
                Libreria.Model.cassa recordcassa = db.cassa.FirstOrDefault(z => z.Id == TParametriGestione.GestionePuntiAddebitoCorrente.IdCassa);
                if (recordcassa == null)
                    return;

                TParametriGestione.CassaCorrente = new GestionePuntiAddebito.Model.Cassa();
                TParametriGestione.CassaCorrente.ListaIncassi = new ObservableCollection<GestionePuntiAddebito.Model.Cassaincassi>();

                Libreria.GestioneDB.CopiaProprieta<Libreria.Model.cassa, GestionePuntiAddebito.Model.Cassa>(recordcassa, TParametriGestione.CassaCorrente);

                // The list is set again after the property copy, so filling always starts from an
                // empty collection.
                TParametriGestione.CassaCorrente.ListaIncassi = new ObservableCollection<GestionePuntiAddebito.Model.Cassaincassi>();
                // The inner join with payment types supplies each payment's description; a payment
                // whose type has no row is not loaded.
                var query = from TCI in db.cassaincassi
                            join TTI in db.tipiincassi on TCI.IdTipoIncasso equals TTI.Id
                            where TCI.IdCassa == recordcassa.Id
                            select new { cassaincassi = TCI, Descrizincassi = TTI.Descrizione };
                foreach (var record in query)
                {
                    GestionePuntiAddebito.Model.Cassaincassi TRigo = new GestionePuntiAddebito.Model.Cassaincassi();
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.cassaincassi, GestionePuntiAddebito.Model.Cassaincassi>(record.cassaincassi, TRigo);
                    TRigo.Descrizione = record.Descrizincassi;
                    TParametriGestione.CassaCorrente.ListaIncassi.Add(TRigo);
                }
            }
        }

        // ***************************************** Aggiungi cliente fornitore ***************************
        public void AggiungiClienteFornitore(GestionePuntiAddebito.Model.Clifor TCLientiFornitori)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // A customer not found by Id is created with a new code from the "CLIFOR"
                // numbering; client type and sector are set only at creation.
                Libreria.Model.clifor recordclifor = db.clifor.FirstOrDefault(z => z.Id == TCLientiFornitori.Id);
                if (recordclifor == null)
                {
                    recordclifor = new Libreria.Model.clifor();
                    recordclifor.Codice = Libreria.Varie.GetNumerazione("CLIFOR");
                    recordclifor.htlTipoCliente = TCLientiFornitori.htlTipoCliente;
                    recordclifor.IdSettoreAttivita = TCLientiFornitori.IdSettoreAttivita;
                    recordclifor.anagrafica = new Libreria.Model.anagrafica();
                    db.clifor.Add(recordclifor);
                }

                // The personal data is copied on every call, so for an existing customer it
                // overwrites the stored values.
                Libreria.GestioneDB.CopiaProprieta<Anagrafica, Libreria.Model.anagrafica>(TCLientiFornitori.Anagrafica, recordclifor.anagrafica);
                db.SaveChanges();
                // The Ids generated by the save are written back so the caller's model points at
                // the stored rows.
                TCLientiFornitori.Id = recordclifor.Id;
                TCLientiFornitori.Anagrafica.Id = recordclifor.IdAnagrafica;
            }
        }

    }
}
