/*
 * Reads journal entries with their account and VAT lines from the database and folds a list of
 * them into per-month VAT totals. GetPNC maps an account-line id to its parent entry id and passes
 * it to GetPN, which copies the entry row and then loads its two line lists. LeggiPN calls GetPN
 * for each entry linked to a given one. Each method here that queries opens its own
 * LibreriaDBContext and disposes it before calling GetPN or the line readers, so no context is
 * shared. CalcoloTotaliIva works on objects already in memory, apart from one VAT code lookup per
 * line, and builds a fresh totals list on every call.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace LibreriaContabilita
{
    public static partial class MovimentiContabili
    {
        /// <summary>
        /// Finds the account line whose Id is idmovcon, takes its IdPrimaNota and returns the whole
        /// entry through GetPN. First throws InvalidOperationException when no account line has
        /// that id.
        /// </summary>
        public static Primanota GetPNC(int idmovcon)
        {
            Primanota PN = new Primanota();
            int IdPrimanota = 0;
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                var ListaPrimanota = Contesto.primanotaconti
                  .Where(Tpnc => Tpnc.Id == idmovcon)
                    .Select(t => new
                    {
                        Id = t.IdPrimaNota
                    })
            .ToList();
                IdPrimanota = (int)ListaPrimanota.First().Id;
            }
            // The context above is already disposed here, and GetPN opens its own.
            PN = GetPN(IdPrimanota);
            return PN;
        }

        /// <summary>
        /// Returns the journal entry with this id, with its account lines (ListaConti) and VAT
        /// lines (ListaIva). When no entry has that id the returned object keeps Id 0.
        /// </summary>
        public static Primanota GetPN(int id)
        {
            Primanota PN = new Primanota();
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                // FirstOrDefault gives null when no row has this id; the early return then hands
                // back the blank object built above, and returning inside using still disposes the
                // context.
                var rxdoc = Contesto.primanota.Where(x => x.Id == id).FirstOrDefault();
                if (rxdoc == null)
                    return PN;
                Libreria.GestioneDB.CopiaProprieta(rxdoc, PN);
            }
            // Both line lists are read after the context is disposed, keyed by the Id copied from
            // the row.
            PN.ListaConti = LeggiPNConti(PN.Id);
            PN.ListaIva = GetPNIva(PN.Id);
            return PN;
        }

        /// <summary>
        /// Returns the cash-basis VAT entries that GestioneIvaPerCassa wrote for the entry with
        /// this id (IdPrimaNotaIvaperCassa), each with its lines.
        /// </summary>
        public static ObservableCollection<Primanota> LeggiPN(int idprimanota)
        {
            ObservableCollection<Primanota> listapn = new ObservableCollection<Primanota>();
            List<int> ids;
            using (LibreriaDBContext Contesto = new LibreriaDBContext())
            {
                // Only the ids are read here, in ascending order, and the context is closed before
                // GetPN reloads each entry with its lines. The result follows id order, and no
                // match gives an empty collection.
                ids = Contesto.primanota.Where(x => x.IdPrimaNotaIvaperCassa == idprimanota).OrderBy(x => x.Id).Select(x => x.Id).ToList();
            }
            foreach (int id in ids)
                listapn.Add(GetPN(id));
            return listapn;
        }

        /// <summary>
        /// Serve per il calcolo del riepilogo IVA
        /// </summary>
        public static ObservableCollection<TotaliIva> CalcoloTotaliIva(ObservableCollection<Primanota> listapn, int stampaperiodo, DateTime datainizioperiodo, DateTime datafineperiodo)
        {
            // Builds one TotaliIva row per distinct key of company, activity, year, month,
            // register, sezionale, VAT code and gift flag, adding each qualifying VAT line's
            // signed amounts into it. Rows are found by linear search in the list being built, so
            // their order follows first appearance in listapn. The entries must already have
            // ListaIva filled, as GetPN does.
            ObservableCollection<TotaliIva> ListaTotaliIva = new ObservableCollection<TotaliIva>();
            int SegnoRegistrazione;
            foreach (Primanota pn in listapn)
            {
                // Entries are skipped when they have no VAT register, when AggiornamentoIva is
                // empty or "N", or when swIvaDifferita is true; stampaperiodo 13 lets deferred
                // entries through, and a null swIvaDifferita counts as false.
                if (!string.IsNullOrEmpty(pn.RegistroIva))
                {
                    if (!string.IsNullOrEmpty(pn.AggiornamentoIva) && pn.AggiornamentoIva != "N")
                    {
                        if ((!pn.swIvaDifferita.GetValueOrDefault()) || (stampaperiodo == 13))
                        {
                            // AggiornamentoIva "-" makes every amount of the entry subtract, and
                            // any other accepted value adds. For example, an entry with "-" and a
                            // line with Imponibile 100 and Imposta 22 lowers its row by 100 and
                            // 22.
                            SegnoRegistrazione = 1;
                            if (pn.AggiornamentoIva == "-") SegnoRegistrazione = -1;

                            // A missing or zero competence date falls back to the registration
                            // date; this writes into the caller's Primanota object, not into a
                            // local copy.
                            if (FunzioniNumeriche.IsNullOrZero(pn.DataCompetenza)) pn.DataCompetenza = pn.DataRegistrazione;

                            int anno = pn.DataCompetenza.Value.Year;
                            int mese = pn.DataCompetenza.Value.Month;
                            int giorno = pn.DataCompetenza.Value.Day;
                            int mesericerca = mese;
                            // With stampaperiodo 13, every entry is bucketed under month 12 of its
                            // competence year, so a competence month of 3 still lands in Mese 12.
                            // Otherwise the bucket is the competence month.
                            if (stampaperiodo == 13) mesericerca = 12;



                            switch (pn.CompetenzaIVA)
                            {
                                case "P":
                                    break;
                                case "T":
                                    break;
                            }

                            // Rebuilding from year, month and day drops any time of day. An entry
                            // on the last day of the period therefore passes the check below even
                            // when its time is later than that of datafineperiodo.
                            DateTime DatacompetenzaIva = new DateTime(anno, mese, giorno);

                            // Only the end date is checked in this branch. Entries before
                            // datainizioperiodo are still added, each into the row of its own
                            // month.
                            if (DatacompetenzaIva <= datafineperiodo)
                            {

                                foreach (Primanotaiva pni in pn.ListaIva)
                                {
                                    // The VAT code record is looked up once per VAT line. Bridator
                                    // Ventilazione flag decides whether the line also goes into
                                    // the "AV" totals.
                                    Codiciiva codiceiva = ArchiviProvider.GetCodiciIva(pni.CodiceIva);
                                    // Rows are shared across entries, so two entries with the same
                                    // month, register, sezionale and code add into one row.
                                    TotaliIva ti = ListaTotaliIva
                                        .FirstOrDefault(x =>
                                        x.IdAzienda == pn.IdAzienda
                                         && x.IdAttivita == pn.IdAttivita
                                         && x.Esercizio == anno
                                         && x.Mese == mesericerca
                                         && x.Registro == pn.RegistroIva
                                         && x.Sezionale == pn.SezionaleIVA
                                         && x.CodiceIva == pni.CodiceIva
                                         && x.swOmaggio == pni.swOmaggio
                                        );

                                    if (ti == null)
                                    {
                                        ti = new TotaliIva();
                                        ti.IdAzienda = pn.IdAzienda;
                                        ti.IdAttivita = pn.IdAttivita;
                                        ti.Esercizio = anno;
                                        ti.Mese = mesericerca;
                                        ti.Registro = pn.RegistroIva;
                                        ti.Sezionale = pn.SezionaleIVA.Value;
                                        ti.CodiceIva = pni.CodiceIva;
                                        ti.swOmaggio = pni.swOmaggio;
                                        ListaTotaliIva.Add(ti);
                                    }

                                    // Each of the four amounts is multiplied by the entry sign and
                                    // passed to AggiungiValore together with the running total.
                                    ti.Imponibile = FunzioniNumeriche.AggiungiValore(ti.Imponibile, (pni.Imponibile * SegnoRegistrazione));
                                    ti.Imposta = FunzioniNumeriche.AggiungiValore(ti.Imposta, (pni.Imposta * SegnoRegistrazione));
                                    ti.ImponibileIndetraibile = FunzioniNumeriche.AggiungiValore(ti.ImponibileIndetraibile, (pni.ImponibileIndetraibile * SegnoRegistrazione));
                                    ti.ImpostaIndetraibile = FunzioniNumeriche.AggiungiValore(ti.ImpostaIndetraibile, (pni.ImpostaIndetraibile * SegnoRegistrazione));

                                    //'Calcolo Ventilazione
                                    if (pn.RegistroIva == "A")
                                    {
                                        // A purchase-register line is also added to a second row
                                        // with register "AV" only when the entry has
                                        // swAcquistiVentilazione and the VAT code has
                                        // Ventilazione. The row under register "A" was already
                                        // updated above, so such a line counts in both.
                                        if (pn.swAcquistiVentilazione.GetValueOrDefault() && codiceiva.Ventilazione)
                                        {
                                            TotaliIva tiv = ListaTotaliIva
                                      .FirstOrDefault(x =>
                                         x.IdAzienda == pn.IdAzienda
                                         && x.IdAttivita == pn.IdAttivita
                                         && x.Esercizio == anno
                                         && x.Mese == mesericerca
                                         && x.Registro == "AV"
                                         && x.Sezionale == pn.SezionaleIVA
                                         && x.CodiceIva == pni.CodiceIva
                                         && x.swOmaggio == pni.swOmaggio
                                        );

                                            if (tiv == null)
                                            {
                                                tiv = new TotaliIva();
                                                tiv.IdAzienda = pn.IdAzienda;
                                                tiv.IdAttivita = pn.IdAttivita;
                                                tiv.Esercizio = anno;
                                                tiv.Mese = mesericerca;
                                                tiv.Registro = "AV";
                                                tiv.Sezionale = pn.SezionaleIVA.Value;
                                                tiv.CodiceIva = pni.CodiceIva;
                                                tiv.swOmaggio = pni.swOmaggio;
                                                ListaTotaliIva.Add(tiv);
                                            }
                                            tiv.Imponibile = FunzioniNumeriche.AggiungiValore(tiv.Imponibile, (pni.Imponibile * SegnoRegistrazione));
                                            tiv.Imposta = FunzioniNumeriche.AggiungiValore(tiv.Imposta, (pni.Imposta * SegnoRegistrazione));
                                            tiv.ImponibileIndetraibile = FunzioniNumeriche.AggiungiValore(tiv.ImponibileIndetraibile, (pni.ImponibileIndetraibile * SegnoRegistrazione));
                                            tiv.ImpostaIndetraibile = FunzioniNumeriche.AggiungiValore(tiv.ImpostaIndetraibile, (pni.ImpostaIndetraibile * SegnoRegistrazione));
                                        }
                                    }
                                }
                            }
                            else
                            {
                                // Entries whose competence date falls after datafineperiodo reach
                                // this branch. Only purchase entries flagged
                                // swAcquistiVentilazione are considered, and only when the date is
                                // also on or before datainizioperiodo.
                                if (pn.RegistroIva == "A")
                                {
                                    if (pn.swAcquistiVentilazione.GetValueOrDefault())
                                    {

                                        if (DatacompetenzaIva <= datainizioperiodo)
                                        {


                                            foreach (Primanotaiva pni in pn.ListaIva)
                                            {
                                                Codiciiva codiceiva = ArchiviProvider.GetCodiciIva(pni.CodiceIva);
                                                if (codiceiva.Ventilazione)
                                                {
                                                    // Unlike the lookups above, this key leaves out
                                                    // swOmaggio and the new row leaves swOmaggio unset,
                                                    // so it can match an existing "AV" row with either
                                                    // gift flag.
                                                    TotaliIva ti = ListaTotaliIva
                                      .FirstOrDefault(x =>
                                         x.IdAzienda == pn.IdAzienda
                                         && x.IdAttivita == pn.IdAttivita
                                         && x.Esercizio == anno
                                         && x.Mese == mesericerca
                                         && x.Registro == "AV"
                                         && x.Sezionale == pn.SezionaleIVA
                                         && x.CodiceIva == pni.CodiceIva
                                        );

                                                    if (ti == null)
                                                    {
                                                        ti = new TotaliIva();
                                                        ti.IdAzienda = pn.IdAzienda;
                                                        ti.IdAttivita = pn.IdAttivita;
                                                        ti.Esercizio = anno;
                                                        ti.Mese = mesericerca;
                                                        ti.Registro = "AV";
                                                        ti.Sezionale = pn.SezionaleIVA.Value;
                                                        ti.CodiceIva = pni.CodiceIva;
                                                        ListaTotaliIva.Add(ti);
                                                    }

                                                    // The sign computed for the entry applies here too,
                                                    // so a "-" entry lowers the "AV" row.
                                                    ti.Imponibile = FunzioniNumeriche.AggiungiValore(ti.Imponibile, (pni.Imponibile * SegnoRegistrazione));
                                                    ti.Imposta = FunzioniNumeriche.AggiungiValore(ti.Imposta, (pni.Imposta * SegnoRegistrazione));
                                                    ti.ImponibileIndetraibile = FunzioniNumeriche.AggiungiValore(ti.ImponibileIndetraibile, (pni.ImponibileIndetraibile * SegnoRegistrazione));
                                                    ti.ImpostaIndetraibile = FunzioniNumeriche.AggiungiValore(ti.ImpostaIndetraibile, (pni.ImpostaIndetraibile * SegnoRegistrazione));
                                                }

                                            }
                                        }

                                    }

                                }
                            }

                        }
                    }
                }
            }

            // An empty listapn, or one whose entries are all filtered out, returns an empty
            // collection.
            return ListaTotaliIva;
        }
    }
}
