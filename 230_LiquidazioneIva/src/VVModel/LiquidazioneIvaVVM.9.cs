/*
 * Rebuilds the VAT settlement figures held in LiquidazioneIva for the selected period, then saves
 * them and writes the tax payment record. When StampaPeriodo is 13 or less, the figures are
 * recomputed from the per-activity data in ListaDatiAttivita. Years before 2016 fill the cd
 * fields; years after 2016 fill the VP fields, reading the VAT-register entries, causali, sections
 * and VAT codes. Both paths then share the carry-forward, netting and final-result steps. The
 * closing switch on StampaPeriodo decides which library calls persist the result. Period 13 also
 * builds a separate annual record (Mese 14) for years up to 2015.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;

using Libreria;
using LibreriaMagazzino.ConstantValues;
using LiquidazioneIva.Model;

namespace LiquidazioneIva.VVModel
{
    public partial class LiquidazioneIvaVVM : INotifyPropertyChanged
    {
        #region Private Function

        /// <summary>
        /// Questa Funzione aggiorna i calcoli di tutte le liquidazioni mensil e trimestrali
        /// </summary>
        private void AggiornaLiquidazione()
        {
            // Only appends a trace line to the calculation log; it does not affect any figures.
            CalcoloStampa += "Aggiornamento liquidazione " + Environment.NewLine;

            // Periods above 13, such as 99, skip the whole recalculation and go straight to the
            // persistence switch with the figures already stored.
            if (StampaPeriodo <= 13)
            {
                // The old layout (cd fields) is reset to zero so the loop below can accumulate
                // from scratch; without this, repeated updates would add the same movements twice.
                if (LiquidazioneIva.Esercizio < 2016)
                {
                    LiquidazioneIva.CreditoDebitoAgenziaViaggi = 0;
                    LiquidazioneIva.cd11OperazioniAttive = 0;
                    LiquidazioneIva.cd12OperazioniAttiveNonImponibili = 0;
                    LiquidazioneIva.cd13OperazioniAttiveEsenti = 0;
                    LiquidazioneIva.cd14OperazioniAttiveCessioniIntra = 0;
                    LiquidazioneIva.cd15OperazioniAttiveBeniStrumentali = 0;
                    LiquidazioneIva.cd21OperazioniPassive = 0;
                    LiquidazioneIva.cd22OperazioniPassiveNonImponibili = 0;
                    LiquidazioneIva.cd23OperazioniPassiveEsenti = 0;
                    LiquidazioneIva.cd24OperazioniPassiveAcquistiIntra = 0;
                    LiquidazioneIva.cd25OperazioniPassiveBeniStrumentali = 0;
                    LiquidazioneIva.cd31OroArgentoImponibile = 0;
                    LiquidazioneIva.cd32OroArgentoImposta = 0;
                    LiquidazioneIva.cd33RottamiImponibile = 0;
                    LiquidazioneIva.cd34RottamiImposta = 0;
                    LiquidazioneIva.cd4IvaEsigibile = 0;
                    LiquidazioneIva.cd5IvaDovuta = 0;
                }

                // The new layout (VP fields) is reset to null, not zero. Because neither this test
                // nor the one above is true for 2016, that year keeps its stored fields and the
                // loop adds nothing to them.
                if (LiquidazioneIva.Esercizio > 2016)
                {
                    LiquidazioneIva.VP2OperazioniAttive = null;
                    LiquidazioneIva.VP3OperazioniPassive = null;
                    LiquidazioneIva.VP4IvaEsigibile = null;
                    LiquidazioneIva.VP5IvaDetratta = null;
                    LiquidazioneIva.VP6IvaCredito = null;
                    LiquidazioneIva.VP6IvaDovuta = null;
                    LiquidazioneIva.VP7DebitoPeriodoPrecedente = null;
                    LiquidazioneIva.VP8CreditoPeriodoPrecedente = null;
                    LiquidazioneIva.VP9CreditoAnnoPrecedente = null;
                    LiquidazioneIva.VP11CreditiImposta = null;
                    LiquidazioneIva.VP12InteressiTrimestrali = null;
                    LiquidazioneIva.MetodoAcconto = 0;
                    LiquidazioneIva.VP13AccontoDovuto = null;
                    LiquidazioneIva.VP14IvaACredito = null;
                    LiquidazioneIva.VP14IvaDaVersare = null;
                    LiquidazioneIva.MeseLiquidazione = null;
                    LiquidazioneIva.Trimestre = null;
                }

                // ------------------------------------------------------
                // Ciclo i dati delle attività per registrare i movimenti
                // ------------------------------------------------------
                foreach (DatiLiquidazioneAttivita item in ListaDatiAttivita)
                {
                    // ++ modifica 08/04/2013 ++ [agenzie di viaggio] ++
                    // +++ Agenzie di viaggio ++++
                    if (item.CreditoCosto74 != 0)
                        LiquidazioneIva.CreditoDebitoAgenziaViaggi = item.CreditoCosto74 * -1;

                    // The old-layout totals are built by adding every activity's amounts onto the
                    // running LiquidazioneIva fields through the AggiungiValore and SottraiValore
                    // helpers.
                    if (this.LiquidazioneIva.Esercizio < 2016)
                    {
                        LiquidazioneIva.cd11OperazioniAttive = LiquidazioneIva.cd11OperazioniAttive.AggiungiValore(item.cd11OperazioniAttive);
                        // Intra-EU purchases are taken out of the active operations here and added
                        // to cd24 below, so one amount moves between the two lines rather than
                        // counting in both.
                        LiquidazioneIva.cd11OperazioniAttive = LiquidazioneIva.cd11OperazioniAttive.SottraiValore(item.AcquistiCeeImponibile);
                        // +++ Corrispettivi differiti ++++
                        LiquidazioneIva.cd11OperazioniAttive = LiquidazioneIva.cd11OperazioniAttive.AggiungiValore(item.VenditeImponibileSospensioneCorrente);
                        // Deferred receipts: the current period's suspended sales are added and
                        // the previous period's are removed, so only the net change enters cd11.
                        // The same pair is applied to cd4.
                        LiquidazioneIva.cd11OperazioniAttive = LiquidazioneIva.cd11OperazioniAttive.SottraiValore(item.VenditeImponibileSospensionePrecedente);
                        // ++ modifica 08/04/2013 ++ [inversione contabile subappalto edile]
                        LiquidazioneIva.cd11OperazioniAttive = LiquidazioneIva.cd11OperazioniAttive.SottraiValore(item.AcquistiReverseImponibile);
                        LiquidazioneIva.cd12OperazioniAttiveNonImponibili = LiquidazioneIva.cd12OperazioniAttiveNonImponibili.AggiungiValore(item.cd12OperazioniAttiveNonImponibili);
                        LiquidazioneIva.cd13OperazioniAttiveEsenti = LiquidazioneIva.cd13OperazioniAttiveEsenti.AggiungiValore(item.cd13OperazioniAttiveEsenti);
                        // cd14 gets intra-EU sales net of intra-EU purchases. For example, sales
                        // of 1000 and purchases of 300 add 700.
                        LiquidazioneIva.cd14OperazioniAttiveCessioniIntra = LiquidazioneIva.cd14OperazioniAttiveCessioniIntra.AggiungiValore(item.VenditeCeeImponibile);
                        LiquidazioneIva.cd14OperazioniAttiveCessioniIntra = LiquidazioneIva.cd14OperazioniAttiveCessioniIntra.SottraiValore(item.AcquistiCeeImponibile);
                        LiquidazioneIva.cd15OperazioniAttiveBeniStrumentali = LiquidazioneIva.cd15OperazioniAttiveBeniStrumentali.AggiungiValore(item.cd15OperazioniAttiveBeniStrumentali);
                        LiquidazioneIva.cd21OperazioniPassive = LiquidazioneIva.cd21OperazioniPassive.AggiungiValore(item.cd21OperazioniPassive);
                        LiquidazioneIva.cd22OperazioniPassiveNonImponibili = LiquidazioneIva.cd22OperazioniPassiveNonImponibili.AggiungiValore(item.cd22OperazioniPassiveNonImponibili);
                        LiquidazioneIva.cd23OperazioniPassiveEsenti = LiquidazioneIva.cd23OperazioniPassiveEsenti.AggiungiValore(item.cd23OperazioniPassiveEsenti);
                        LiquidazioneIva.cd24OperazioniPassiveAcquistiIntra = LiquidazioneIva.cd24OperazioniPassiveAcquistiIntra.AggiungiValore(item.AcquistiCeeImponibile);
                        LiquidazioneIva.cd25OperazioniPassiveBeniStrumentali = LiquidazioneIva.cd25OperazioniPassiveBeniStrumentali.AggiungiValore(item.cd25OperazioniPassiveBeniStrumentali);
                        LiquidazioneIva.cd31OroArgentoImponibile = LiquidazioneIva.cd31OroArgentoImponibile.AggiungiValore(item.cd31OroArgentoImponibile);
                        LiquidazioneIva.cd32OroArgentoImposta = LiquidazioneIva.cd32OroArgentoImposta.AggiungiValore(item.cd32OroArgentoImposta);
                        LiquidazioneIva.cd33RottamiImponibile = LiquidazioneIva.cd33RottamiImponibile.AggiungiValore(item.cd33RottamiImponibile);
                        LiquidazioneIva.cd34RottamiImposta = LiquidazioneIva.cd34RottamiImposta.AggiungiValore(item.cd34RottamiImposta);
                        LiquidazioneIva.cd4IvaEsigibile = LiquidazioneIva.cd4IvaEsigibile.AggiungiValore(item.TotaleDebito);
                        // +++ Corrispettivi differiit ++++
                        LiquidazioneIva.cd4IvaEsigibile = LiquidazioneIva.cd4IvaEsigibile.AggiungiValore(item.VenditeImponibileSospensioneCorrente);
                        LiquidazioneIva.cd4IvaEsigibile = LiquidazioneIva.cd4IvaEsigibile.SottraiValore(item.VenditeImponibileSospensionePrecedente);
                        LiquidazioneIva.cd5IvaDovuta = LiquidazioneIva.cd5IvaDovuta.AggiungiValore(item.TotaleCredito);
                    }

                    // Dal 2017 in poi
                    if (LiquidazioneIva.Esercizio > 2016)
                    {
                        // A local copy of the loop item, which the lambda below reads.
                        var dato = item;
                        // First throws if the activity, or bridator data for StampaEsercizio, is
                        // missing, which stops the whole update.
                        AttivitaCorrente = ListaAttivita.First(x => x.Id == dato.IdAttivita);
                        AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi.First(x => x.Anno == StampaEsercizio);

                        // Monthly filers record the month as it is. Quarterly filers record Mese
                        // divided by 3, so Mese 9 gives quarter 3 and Mese 12 gives quarter 4.
                        if (AttivitaDatiAnnuali.PeriodicitaIva == "M")
                            LiquidazioneIva.MeseLiquidazione = LiquidazioneIva.Mese;

                        if (AttivitaDatiAnnuali.PeriodicitaIva == "T")
                            LiquidazioneIva.Trimestre = (LiquidazioneIva.Mese / 3);

                        // By default, movements are read from the start date of the period, with
                        // the time of day dropped.
                        DateTime DataInizioMov = new DateTime(DataInizioPeriodo.Year, DataInizioPeriodo.Month, DataInizioPeriodo.Day);

                        // For quarterly filers, the start is moved to the first day of the quarter
                        // chosen by StampaPeriodo. For example, period 3 starts on 1 July. Any
                        // other period value, including 13, starts on 1 January.
                        if (AttivitaDatiAnnuali.PeriodicitaIva == "T")
                        {
                            switch (StampaPeriodo)
                            {
                                case 1:
                                    DataInizioMov = new DateTime(DataInizioPeriodo.Year, 1, 1);
                                    break;
                                case 2:
                                    DataInizioMov = new DateTime(DataInizioPeriodo.Year, 4, 1);
                                    break;
                                case 3:
                                    DataInizioMov = new DateTime(DataInizioPeriodo.Year, 7, 1);
                                    break;
                                case 4:
                                    DataInizioMov = new DateTime(DataInizioPeriodo.Year, 10, 1);
                                    break;
                                default:
                                    DataInizioMov = new DateTime(DataInizioPeriodo.Year, 1, 1);
                                    break;
                            }
                        }

                        // Reads the year's VAT-register entries of type "RI" for this activity. It
                        // then keeps only those whose competence date falls in the inclusive range
                        // from the start computed above to DataFinePeriodo.
                        ObservableCollection<LibreriaContabilita.Model.Primanota> ListaLiquidazione = LibreriaContabilita.MovimentiContabili.GetListaRegiva(StampaEsercizio, AttivitaCorrente.Id, "RI");
                        ListaLiquidazione = new ObservableCollection<LibreriaContabilita.Model.Primanota>(
                            ListaLiquidazione.Where(x => x.DataCompetenza >= DataInizioMov && x.DataCompetenza <= DataFinePeriodo));

                        foreach (LibreriaContabilita.Model.Primanota pn in ListaLiquidazione)
                        {
                            // First throws if an entry refers to a causale missing from
                            // ListaCausali.
                            var Causale = ListaCausali.First(x => x.Id == pn.IdCausaleContabile);

                            // --- carico i movimenti attivi e passivi dal registro iva primanota ----
                            if (!FunzioniNumeriche.IsNullOrZero(Causale.SezionaleIVA) && (Causale.swIvaDifferita == null || Causale.swIvaDifferita == false))
                            {
                                // When no section matches, an empty instance is used. Bridator flags
                                // are unset, so it never zeroes the multiplier.
                                var sezionale = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == Causale.RegistroIVA && x.Sezionale == Causale.SezionaleIVA) ?? new LibreriaContabilita.Model.Sezionaliiva();
                                // gestisco eventuali note di credito (moltiplico le aliquote per -1)
                                int moltiplica = 1;
                                // The sign multiplier is settled by checks in order, and a later
                                // match overrides an earlier one. A "-" update or a TD04 document
                                // with no update sign gives -1. A suspended-tax or cash-basis
                                // section whose type is not "FT" gives 0, and so does a simplified
                                // causale. For example, a TD04 note in a cash-basis section ends
                                // at 0 and adds nothing.
                                if (Causale.AggiornamentoIva == "-")
                                    moltiplica = -1;
                                if (Causale.TipoDocumento == "TD04" && Causale.AggiornamentoIva == null)
                                    moltiplica = -1;
                                if ((sezionale.swSospensioneImposta == true ||
                                     sezionale.swIvaPerCassa == true) && sezionale.IvaCassaTipoSezionale != "FT")
                                    moltiplica = 0;
                                if (Causale.swCausaleSemplificati == true) moltiplica = 0;

                                // ++ Primanota Registro iva ++
                                foreach (LibreriaContabilita.Model.Primanotaiva pni in pn.ListaIva)
                                {
                                    // Each VAT line needs a matching VAT code, or First throws.
                                    // Only codes whose ComunicazioneDatiIvaVendite is 1 or more
                                    // reach VP2 and VP3.
                                    var Iva = ListaCodiciIva.First(x => x.Codice == pni.CodiceIva);

                                    if ((Iva.ComunicazioneDatiIvaVendite ?? 0) >= 1)
                                    {
                                        // Register "A" adds the signed taxable amount to passive
                                        // operations (VP3), and "V" adds it to active operations
                                        // (VP2). Any other register skips the line.
                                        switch (Causale.RegistroIVA)
                                        {
                                            case "A":
                                                LiquidazioneIva.VP3OperazioniPassive = LiquidazioneIva.VP3OperazioniPassive.AggiungiValore(pni.Imponibile * moltiplica);
                                                break;
                                            case "V":
                                                LiquidazioneIva.VP2OperazioniAttive = LiquidazioneIva.VP2OperazioniAttive.AggiungiValore(pni.Imponibile * moltiplica);
                                                break;
                                            default:
                                                continue;
                                        }
                                    }
                                }
                            }
                        }

                        // ++ corrispettivi ++
                        foreach (DatiCorrispettivi corrispettivi in item.ListaCorrispettivi)
                        {
                            // Receipt totals are added to VP2 without any sign multiplier,
                            // filtered only by the same VAT-code flag.
                            var Iva = ListaCodiciIva.First(x => x.Codice == corrispettivi.CodiceIva);
                            if ((Iva.ComunicazioneDatiIvaVendite ?? 0) >= 1)
                                LiquidazioneIva.VP2OperazioniAttive = LiquidazioneIva.VP2OperazioniAttive.AggiungiValore(corrispettivi.ImponibileCorrispettivi);
                        }

                        // VP4 gets the debit total plus current suspended sales minus previous
                        // suspended sales; VP5 gets the credit total.
                        LiquidazioneIva.VP4IvaEsigibile = LiquidazioneIva.VP4IvaEsigibile.AggiungiValore(item.TotaleDebito);
                        LiquidazioneIva.VP4IvaEsigibile = LiquidazioneIva.VP4IvaEsigibile.AggiungiValore(item.VenditeImponibileSospensioneCorrente);
                        LiquidazioneIva.VP4IvaEsigibile = LiquidazioneIva.VP4IvaEsigibile.SottraiValore(item.VenditeImponibileSospensionePrecedente);
                        LiquidazioneIva.VP5IvaDetratta = LiquidazioneIva.VP5IvaDetratta.AggiungiValore(item.TotaleCredito);

                        // A positive balance adds to VAT due. A zero or negative balance adds its
                        // absolute value to VAT credit, so -400 adds 400.
                        if (item.Saldo > 0)
                            LiquidazioneIva.VP6IvaDovuta = LiquidazioneIva.VP6IvaDovuta.AggiungiValore(item.Saldo);
                        else
                            LiquidazioneIva.VP6IvaCredito = LiquidazioneIva.VP6IvaCredito.AggiungiValore(Math.Abs(item.Saldo.ToDecimal()));

                        // Escludo dalla liquidazione iva le fatture emesse in spilt payment
                        foreach (DatiLiquidazioneAttivita dati in ListaDatiAttivita)
                        {
                            // This inner loop walks the whole activity list on every pass of the
                            // outer loop. With two activities holding split-payment sales of 100
                            // and 50, each outer pass takes 150 from VP4 and from VP5, for 300 in
                            // total from each. Because both fields lose the same amount, their
                            // difference is unchanged.
                            LiquidazioneIva.VP4IvaEsigibile = LiquidazioneIva.VP4IvaEsigibile.SottraiValore(dati.VenditeSplitPayment);
                            LiquidazioneIva.VP5IvaDetratta = LiquidazioneIva.VP5IvaDetratta.SottraiValore(dati.VenditeSplitPayment);
                        }

                        // ++ Studio associato ++
                        if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.IdStudio))
                            LiquidazioneIva.IdStudio = AziendaCorrente.IdStudio.Value;

                        // Azienda sets the transmission commitment to "S" and Studio sets it to
                        // "C". Any other value leaves it as it was.
                        if (AttivitaDatiAnnuali.TipoInvioTelematico == (byte)LibreriaMagazzino.ConstantValues.Types.InvioTelematico.Azienda)
                            LiquidazioneIva.ImpegnoTrasmettere = "S";

                        if (AttivitaDatiAnnuali.TipoInvioTelematico == (byte)LibreriaMagazzino.ConstantValues.Types.InvioTelematico.Studio)
                            LiquidazioneIva.ImpegnoTrasmettere = "C";
                    }
                }

                // ++ Corretto mese o trimestre (c1507304layout ++
                if (LiquidazioneIva.Esercizio > 2016 && ListaDatiAttivita.Count() == 0)
                {
                    // With no activity data for a post-2016 year, the month or quarter is still
                    // set. It uses the first activity with a nonzero Id, and First throws if there
                    // is none.
                    AttivitaCorrente = ListaAttivita.First(x => x.Id != 0);
                    AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi.First(x => x.Anno == StampaEsercizio);

                    if (AttivitaDatiAnnuali.PeriodicitaIva == "M")
                        LiquidazioneIva.MeseLiquidazione = LiquidazioneIva.Mese;

                    if (AttivitaDatiAnnuali.PeriodicitaIva == "T")
                        LiquidazioneIva.Trimestre = (LiquidazioneIva.Mese / 3);
                }

                // When both VP6 fields are positive, they are netted into a single figure. For
                // example, due 500 and credit 200 become due 300 with credit null. Equal amounts
                // match neither branch, and both stay as they are.
                if (LiquidazioneIva.VP6IvaDovuta.ToDecimal() > 0 && LiquidazioneIva.VP6IvaCredito.ToDecimal() > 0)
                {
                    if (LiquidazioneIva.VP6IvaDovuta.ToDecimal() > LiquidazioneIva.VP6IvaCredito.ToDecimal())
                    {
                        this.LiquidazioneIva.VP6IvaDovuta = LiquidazioneIva.VP6IvaDovuta - LiquidazioneIva.VP6IvaCredito;
                        this.LiquidazioneIva.VP6IvaCredito = null;
                    }
                    if (LiquidazioneIva.VP6IvaDovuta.ToDecimal() < LiquidazioneIva.VP6IvaCredito.ToDecimal())
                    {
                        this.LiquidazioneIva.VP6IvaCredito = LiquidazioneIva.VP6IvaCredito - LiquidazioneIva.VP6IvaDovuta;
                        this.LiquidazioneIva.VP6IvaDovuta = null;
                    }
                }

                // Aggiorno i totali
                if ((LiquidazioneIva.MeseLiquidazione != null && LiquidazioneIva.MeseLiquidazione > 1 && LiquidazioneIva.MeseLiquidazione < 12) || (LiquidazioneIva.Trimestre != null && LiquidazioneIva.Trimestre > 1 && LiquidazioneIva.Trimestre < 4))
                {
                    // ++ Aggiorno il campo sempre se sono trimestrali --
                    if (LiquidazionePrecedente.RisultatoLiquidazione > 0 && LiquidazionePrecedente.RisultatoLiquidazione < DgContabilita.ImportoMinimoVersamentoIva)
                    {
                        LiquidazioneIva.VP7DebitoPeriodoPrecedente = Math.Abs(LiquidazionePrecedente.RisultatoLiquidazione.ToDecimal());
                    }
                }

                // A negative previous result becomes carried-forward credit less any credit
                // claimed for refund. For example, -1000 with a refund of 300 gives VP8 = 700.
                if (LiquidazionePrecedente.RisultatoLiquidazione < 0)
                    LiquidazioneIva.VP8CreditoPeriodoPrecedente = Math.Abs(LiquidazionePrecedente.RisultatoLiquidazione.ToDecimal()) - LiquidazioneIva.CreditoRimborso.ToDecimal();

                // These fields are copied straight from the settlement's own inputs. MetodoAcconto
                // is set to 1 only when an advance was actually paid.
                LiquidazioneIva.VP9CreditoAnnoPrecedente = LiquidazioneIva.CreditoIvaIniziale;
                LiquidazioneIva.VP11CreditiImposta = LiquidazioneIva.CreditiImposta;
                LiquidazioneIva.VP12InteressiTrimestrali = LiquidazioneIva.InteressiLiquidazione;
                LiquidazioneIva.VP13AccontoDovuto = LiquidazioneIva.AccontoVersato;

                if (LiquidazioneIva.AccontoVersato != 0)
                    LiquidazioneIva.MetodoAcconto = 1;

                // A negative final result becomes VAT credit and a positive one becomes VAT to
                // pay, both as absolute values. A result of zero leaves both VP14 fields as they
                // were.
                if (LiquidazioneIva.RisultatoFinale < 0)
                    LiquidazioneIva.VP14IvaACredito = Math.Abs(LiquidazioneIva.RisultatoFinale.ToDecimal());
                else if (LiquidazioneIva.RisultatoFinale > 0)
                    LiquidazioneIva.VP14IvaDaVersare = Math.Abs(LiquidazioneIva.RisultatoFinale.ToDecimal());

                // ++ Cancellazione dei campi se liquidazione versa trimestrale ++
                if (AttivitaDatiAnnuali.PeriodicitaIva == "T" && LiquidazioneIva.Trimestre == 4 && AttivitaDatiAnnuali.VersamentoIVTrimestre != true)
                {
                    LiquidazioneIva.VP11CreditiImposta = null;
                    LiquidazioneIva.VP12InteressiTrimestrali = null;
                    LiquidazioneIva.VP14IvaACredito = null;
                    LiquidazioneIva.VP14IvaDaVersare = null;
                    LiquidazioneIva.Trimestre = 5;
                }
            }

            switch (StampaPeriodo)
            {
                case 13:
                    // Period 13 saves the recalculated settlement before writing the tax payment
                    // record.
                    LibreriaContabilita.LiquidazioneIva.AggiornaLiquidazioneIva(LiquidazioneIva);
                    LibreriaContabilita.LiquidazioneIva.ScriviTributo(StampaEsercizio, StampaPeriodo, AttivitaDatiAnnuali.PeriodicitaIva, AttivitaDatiAnnuali.VersamentoIVTrimestre, LiquidazioneIva.RisultatoFinale, LiquidazioneIva.CreditoIvaIniziale);

                    if (StampaEsercizio <= 2015)
                    {
                        // Years up to 2015 also keep an annual record with Mese 14. The existing
                        // one is reused if it is already loaded, otherwise a new one is created
                        // for the same company and year.
                        LibreriaContabilita.Model.Liquidazioneiva liquidazioneanuale = ListaLiquidazioniIva.FirstOrDefault(x => x.Mese == 14);
                        
                        if(liquidazioneanuale == null)
                        {
                            liquidazioneanuale = new LibreriaContabilita.Model.Liquidazioneiva();
                            liquidazioneanuale.IdAzienda = LiquidazioneIva.IdAzienda;
                            liquidazioneanuale.Esercizio = LiquidazioneIva.Esercizio;
                            liquidazioneanuale.Mese = 14;
                        }

                        // All old-layout totals are copied unchanged into the annual record.
                        liquidazioneanuale.cd11OperazioniAttive = LiquidazioneIva.cd11OperazioniAttive;
                        liquidazioneanuale.cd12OperazioniAttiveNonImponibili = LiquidazioneIva.cd12OperazioniAttiveNonImponibili;
                        liquidazioneanuale.cd13OperazioniAttiveEsenti = LiquidazioneIva.cd13OperazioniAttiveEsenti;
                        liquidazioneanuale.cd14OperazioniAttiveCessioniIntra = LiquidazioneIva.cd14OperazioniAttiveCessioniIntra;
                        liquidazioneanuale.cd15OperazioniAttiveBeniStrumentali = LiquidazioneIva.cd15OperazioniAttiveBeniStrumentali;
                        liquidazioneanuale.cd21OperazioniPassive = LiquidazioneIva.cd21OperazioniPassive;
                        liquidazioneanuale.cd22OperazioniPassiveNonImponibili = LiquidazioneIva.cd22OperazioniPassiveNonImponibili;
                        liquidazioneanuale.cd23OperazioniPassiveEsenti = LiquidazioneIva.cd23OperazioniPassiveEsenti;
                        liquidazioneanuale.cd24OperazioniPassiveAcquistiIntra = LiquidazioneIva.cd24OperazioniPassiveAcquistiIntra;
                        liquidazioneanuale.cd25OperazioniPassiveBeniStrumentali = LiquidazioneIva.cd25OperazioniPassiveBeniStrumentali;
                        liquidazioneanuale.cd31OroArgentoImponibile = LiquidazioneIva.cd31OroArgentoImponibile;
                        liquidazioneanuale.cd32OroArgentoImposta = LiquidazioneIva.cd32OroArgentoImposta;
                        liquidazioneanuale.cd33RottamiImponibile = LiquidazioneIva.cd33RottamiImponibile;
                        liquidazioneanuale.cd34RottamiImposta = LiquidazioneIva.cd34RottamiImposta;
                        liquidazioneanuale.cd4IvaEsigibile = LiquidazioneIva.cd4IvaEsigibile;
                        liquidazioneanuale.cd5IvaDovuta = LiquidazioneIva.cd5IvaDovuta;

                        if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.IdStudio))
                            liquidazioneanuale.IdStudio = AziendaCorrente.IdStudio.Value;

                        // The annual record takes bridator transmission commitment from the first
                        // activity by Codice with a nonzero Id.
                        var attivitaoriginale = ListaAttivita.OrderBy(o => o.Codice).First(x => x.Id != 0);
                        // First throws if that activity has no annual data for the settlement
                        // year.
                        var datiAnnuali = attivitaoriginale.ListaEsercizi.First(a => a.Anno == LiquidazioneIva.Esercizio);

                        if (datiAnnuali.TipoInvioTelematico == (byte)LibreriaMagazzino.ConstantValues.Types.InvioTelematico.Azienda)
                            liquidazioneanuale.ImpegnoTrasmettere = "S";

                        if (datiAnnuali.TipoInvioTelematico == (byte)LibreriaMagazzino.ConstantValues.Types.InvioTelematico.Studio)
                            liquidazioneanuale.ImpegnoTrasmettere = "C";

                        // Saves the annual record separately from the period record saved above.
                        LibreriaContabilita.LiquidazioneIva.AggiornaLiquidazioneIva(liquidazioneanuale);
                    }
                    break;

                case 99:

                    // Period 99 only writes the tax payment record, from the figures already
                    // stored, since no recalculation ran.
                    LibreriaContabilita.LiquidazioneIva.ScriviTributo(StampaEsercizio, StampaPeriodo, AttivitaDatiAnnuali.PeriodicitaIva, AttivitaDatiAnnuali.VersamentoIVTrimestre, LiquidazioneIva.RisultatoFinale, LiquidazioneIva.CreditoIvaIniziale);

                    break;

                default:

                    // The tax record is written before saving. When the library reports true, the
                    // paid amount is cleared first, so the save stores it as null.
                    bool? corretto = LibreriaContabilita.LiquidazioneIva.ScriviTributo(StampaEsercizio, StampaPeriodo, AttivitaDatiAnnuali.PeriodicitaIva, AttivitaDatiAnnuali.VersamentoIVTrimestre, LiquidazioneIva.RisultatoFinale, LiquidazioneIva.CreditoIvaIniziale);
                    if(corretto == true)
                    {
                        LiquidazioneIva.ImportoVersato = null;
                    }
                    LibreriaContabilita.LiquidazioneIva.AggiornaLiquidazioneIva(LiquidazioneIva);

                    // After saving, the tax record for MeseTributo and CodiceTributo is read back
                    // and used to update the credit list.
                    LibreriaContabilita.Model.Tributi tributo = LibreriaContabilita.LiquidazioneIva.LeggiTributo(StampaEsercizio, MeseTributo, CodiceTributo);
                    LibreriaContabilita.LiquidazioneIva.AggiornaCrediti(ListaCrediti, tributo);
                
                    break;
            }
        }

        #endregion
    }

}
