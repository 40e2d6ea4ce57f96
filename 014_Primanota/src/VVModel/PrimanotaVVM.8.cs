/*
 * Checks the current prima nota registration before it is saved. It runs a fixed sequence of
 * checks against the entry, its causal, model, sezionale, certification and open item, all held on
 * the view model. A blocking failure shows an error and returns false. Choosing to cancel an empty
 * registration returns null, and several checks only show a message and carry on. Along the way it
 * may persist a new open-item amount and reloads ListaCosti and ListaDettaglioFE.
 */
using System;
using System.Linq;
using System.Windows;
using System.Text.RegularExpressions;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Tri-state result: true lets the save proceed, false blocks it, and null means the user
        /// chose to cancel an empty registration.
        /// </summary>
        private bool? ctrPN()
        {
            // Never reassigned, so reaching the end always yields true; every false or null comes
            // from an early return.
            bool? ris = true;

            decimal? contabile;
            LibreriaContabilita.Model.Modellicontabiliconti modcon = new LibreriaContabilita.Model.Modellicontabiliconti();
            Primanota.Model.Tipipagamenti condizionepagamento;
            Libreria.GestioneTabelle.Tabelle t;
            GestioneAnagrafica.Model.ClientiFornitori itemcf;
            bool controlla = false;
            decimal importo;
            decimal totrec;
            // d becomes the net amount the payment schedule must cover: the registration total,
            // minus the certification deductions and the split-payment VAT. Example: total 1220,
            // ritenuta 200, split VAT 220 gives d = 800.
            decimal d = Libreria.FunzioniNumeriche.ToDecimal(this.PNCorrente.TotaleRegistrazione);

            // A certification with Id 0 is treated as not present, so no deductions are taken.
            if (this.CertificazioneCorrente != null && this.CertificazioneCorrente.Id != 0)
            {
                d -= this.CertificazioneCorrente.RitenutaAcconto;
                d -= Libreria.FunzioniNumeriche.ToDecimal(this.CertificazioneCorrente.Enasarco);
                d -= Libreria.FunzioniNumeriche.ToDecimal(this.CertificazioneCorrente.ContributoENPAMMensile);
                d -= Libreria.FunzioniNumeriche.ToDecimal(this.CertificazioneCorrente.ContributoENPAMConguaglio);
            }

            decimal dImporRiga = 0;
            // ctrs is kept because the VAT account check further down adds it back to the account
            // movement.
            decimal ctrs = LibreriaContabilita.MovimentiContabili.CalcoloIvaSplit(this.PNCorrente, this.CausaleCorrente);
            d -= ctrs;

            // Without an open item or schedule list, dImporRiga stays 0 and d keeps its sign.
            if (this.PartitaAperta != null && this.PartitaAperta.ListaScadenze != null)
            {
                dImporRiga = this.PartitaAperta.ListaScadenze.Sum(x => x.Importo);
                // A model with AggiornamentoIva "-" flips d so it matches schedules of the
                // opposite sign; with the example above, 800 becomes -800.
                if (this.ModelloCorrente.AggiornamentoIva == "-")
                    d = d * -1;
            }

            // The schedule total is enforced only for causals with GestionePartite "C" and a
            // payment code on the entry.
            if (this.CausaleCorrente.GestionePartite == "C" && !string.IsNullOrEmpty(this.PNCorrente.CodicePagamento))
            {
                condizionepagamento = this.ListaCondizioniPagamento.Where(dati => dati.Codice == this.PNCorrente.CodicePagamento).FirstOrDefault();
                t = this.ListaTipiEffetti.Where(dati => dati.Id == condizionepagamento.IdTabTipoPagamento).FirstOrDefault();

                // A payment type with code "CO", or no matching type, skips the schedule
                // comparison entirely.
                if (t != null && t.Codice != "CO")
                {
                    // Exact decimal comparison with no tolerance: schedules of 400 + 399.99
                    // against d = 800 fail.
                    if (dImporRiga != d)
                    {
                        MessageBox.Show("Totale scadenze non corretto", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return false;
                    }
                    else if (PartitaAperta.Importo != d)
                    {
                        // When the schedules match but the stored open item differs, its amount is
                        // overwritten and saved now, before the remaining checks run.
                        PartitaAperta.Importo = d;
                        Libreria.PartiteAperte.AggiornaPartita(PartitaAperta);
                    }
                }
            }

            if (this.PNCorrente.Sbilancio != 0)
            {
                // Only the setting "A" lets the user confirm an unbalanced entry; any other value
                // blocks it.
                if (DgContabilita.QuadraturaRegistrazioneSbilanciata == "A")
                {
                    if (MessageBox.Show("Registrazione sbilanciata! Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No)
                        return false;
                }
                else
                {
                    MessageBox.Show("Registrazione sbilanciata!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }

            // Answering No continues with the other checks. Causals with swFatturaZero allow a
            // zero total without the prompt.
            if (this.PNCorrente.TotaleAvere == 0 && this.PNCorrente.TotaleDare == 0 && this.CausaleCorrente.swFatturaZero != true)
            {
                if (MessageBox.Show("Registrazione vuota! La si deve annullare?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.Yes)
                    return null;
            }

            // The same prompt again for an entry without a causal, so an empty entry with no
            // causal can ask twice.
            if (this.PNCorrente.IdCausaleContabile == 0)
            {
                if (MessageBox.Show("Registrazione vuota! La si deve annullare?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.Yes)
                    return null;
            }

            // A model tied to an IVA register needs at least one IVA line.
            if (!string.IsNullOrEmpty(this.ModelloCorrente.RegistroIVA) && this.PNCorrente.ListaIva.Count() == 0)
            {
                MessageBox.Show("Mancanza di movimenti IVA", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            // Rows that are not general accounts are looked up one by one through provider; a
            // missing activity sector only warns.
            foreach (var itemz in this.PNCorrente.ListaConti.Where(x => x.TipoConto != "G"))
            {
                if (itemz.IdScheda != 0)
                {
                    Primanota.Model.Clifor c = provider.GetClifor(itemz.IdScheda);

                    if (Libreria.FunzioniNumeriche.IsNullOrZero(c.IdSettoreAttivita))
                        MessageBox.Show("Settore attività errato " + c.Codice.ToString("000000") + " " + c.RagionprineVane, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }
            }

            // For purchase "A" and sales "V" registers, the header counterpart must appear among
            // the rows with the same type and id, unless the causal is flagged non-modifiable.
            if ((this.ModelloCorrente.RegistroIVA == "A" || this.ModelloCorrente.RegistroIVA == "V") && this.PNCorrente.ListaConti.Where(x => x.TipoConto == this.PNCorrente.TipoContropartita && x.IdScheda == this.PNCorrente.Contropartita).Count() == 0 && this.CausaleCorrente.swRegistrazioneNonModificabile != true)
            {
                MessageBox.Show("Partita diversa dai dati contabili", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            // Handles documents dated in a different year from the registration, except for model
            // types ISC and PSF.
            if (this.PNCorrente.DataDocumento != null && this.PNCorrente.DataDocumento.Value.Year != this.PNCorrente.DataRegistrazione.Year &&
                    this.ModelloCorrente.TipoModello != "ISC" && this.ModelloCorrente.TipoModello != "PSF")
            {
                // Applies only to purchase registers without cash-basis VAT, for registrations
                // after 2017 and documents from the immediately preceding year.
                if (this.ModelloCorrente.RegistroIVA == "A" && this.SezionaleCorrente.swIvaPerCassa != true &&
                    this.PNCorrente.DataRegistrazione.Year > 2017 && this.PNCorrente.DataDocumento.Value.Year == this.PNCorrente.DataRegistrazione.Year - 1)
                {
                    // controllo  doc anno precendente
                    DateTime dt = new DateTime(this.PNCorrente.DataRegistrazione.Year, 4, 30);
                    // Enforced only up to 30 April of the registration year, inclusive.
                    if (this.PNCorrente.DataRegistrazione <= dt)
                    {
                        // The receipt date is required and must lie between the document date and
                        // the registration date.
                        if (this.PNCorrente.DataRicezioneDocumento == null || this.PNCorrente.DataRicezioneDocumento < this.PNCorrente.DataDocumento || this.PNCorrente.DataRicezioneDocumento > this.PNCorrente.DataRegistrazione)
                        {
                            MessageBox.Show("Data ricezione documento errata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            return false;
                        }
                        // The expected competence date is the one already entered, unless the
                        // document was received in an earlier year.
                        var data = this.PNCorrente.DataCompetenza;

                        if (this.PNCorrente.DataRicezioneDocumento.Value.Year != this.PNCorrente.DataRegistrazione.Year)
                        {
                            // Example: document dated 20/12/2023, received 28/12/2023, registered
                            // 15/03/2024; competence must then be 31/12/2023.
                            data = new DateTime(this.PNCorrente.DataRegistrazione.Year - 1, 12, 31);
                        }
                        if (data != this.PNCorrente.DataCompetenza)
                        {
                            MessageBox.Show("Data competenza errata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            return false;
                        }
                        // A competence date in the previous year is accepted only with a causal
                        // flagged swIvaDifferita.
                        if (this.PNCorrente.DataCompetenza.Value.Year != this.PNCorrente.DataRegistrazione.Year && this.CausaleCorrente.swIvaDifferita != true)
                        {
                            MessageBox.Show("Utilizzare una causale con l'opzione IVA differita", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            return false;
                        }
                    }
                }
            }

            // Compares imponibile plus imposta with the entered total. This applies only when the
            // total is non-zero and the causal has a sezionale IVA.
            decimal impo = this.PNCorrente.TotaleImponibile + this.PNCorrente.TotaleImposta;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(this.PNCorrente.TotaleRegistrazione) && impo != this.PNCorrente.TotaleRegistrazione && !Libreria.FunzioniNumeriche.IsNullOrZero(this.CausaleCorrente.SezionaleIVA))
            {
                bool erroretot = false;

                // For intra purchases, intra sales or reverse charge, only the imponibile is
                // compared with the total.
                if (this.SezionaleCorrente.swIntraAcquisti == true || this.SezionaleCorrente.swIntraVendite == true || this.CausaleCorrente.swReverseCharge == true)
                {
                    if (this.PNCorrente.TotaleImponibile != this.PNCorrente.TotaleRegistrazione)
                        erroretot = true;
                }
                else
                {
                    // Stays 0 when the model has no "AC" row with an account, which triggers the
                    // message below.
                    decimal differenza = 0;

                    // The "AC" row of the model gives a general account. Bridator net debit/credit
                    // movement is measured here.
                    modcon = this.ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "AC").FirstOrDefault();
                    if (modcon != null && !Libreria.FunzioniNumeriche.IsNullOrZero(modcon.IdScheda))
                    {
                        // Both sums cover only general ("G") rows on that account; subtracting
                        // them gives the net movement, e.g. dare 500 and avere 200 give 300.
                        contabile = modcon.IdScheda == 0 ? null : PNCorrente.ListaConti.Where(z => z.IdScheda == modcon.IdScheda && z.TipoConto == "G").Select(x => x.ImportoDare).Sum();
                        importo = contabile == null ? 0 : contabile.Value;

                        contabile = modcon.IdScheda == 0 ? null : PNCorrente.ListaConti.Where(z => z.IdScheda == modcon.IdScheda && z.TipoConto == "G").Select(x => x.ImportoAvere).Sum();
                        totrec = contabile == null ? 0 : contabile.Value;

                        differenza = Math.Abs(importo - totrec);
                    }
                    // The message appears whenever impo is non-zero or the "AC" account nets to
                    // zero; otherwise the mismatch passes.
                    if (impo != 0 || differenza == 0)
                        erroretot = true;
                }
                // Informational only: the method does not return false here.
                if (erroretot)
                    MessageBox.Show("Totale documento diverso", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }

            //IMPOSTA TOTALE IVA
            modcon = this.ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "IV").FirstOrDefault();
            // The VAT account's net movement plus the split-payment VAT must equal the imposta
            // minus the non-deductible part. Example: imposta 220, indetraibile 20, dare 200,
            // avere 0, ctrs 0 gives 200 against 200.
            if (modcon != null && !Libreria.FunzioniNumeriche.IsNullOrZero(modcon.IdScheda))
            {
                contabile = modcon.IdScheda == 0 ? null : PNCorrente.ListaConti.Where(z => z.IdScheda == modcon.IdScheda && z.TipoConto == "G").Select(x => x.ImportoDare).Sum();
                importo = contabile == null ? 0 : contabile.Value;

                contabile = modcon.IdScheda == 0 ? null : PNCorrente.ListaConti.Where(z => z.IdScheda == modcon.IdScheda && z.TipoConto == "G").Select(x => x.ImportoAvere).Sum();
                totrec = contabile == null ? 0 : contabile.Value;

                var differenza = Math.Abs(importo - totrec);

                differenza += ctrs;

                decimal importoiva = this.PNCorrente.TotaleImposta - Math.Abs(this.PNCorrente.ListaIva.Sum(x => x.ImpostaIndetraibile));

                // Absolute values are compared, so the posting direction does not matter; a
                // mismatch only warns.
                if (Math.Abs(importoiva) != Math.Abs(differenza))
                    MessageBox.Show("Totale imposta diverso " + this.PNCorrente.TotaleImposta.ToString() + " - " + differenza.ToString(), Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }

            //IMPOSTA INDEDUCIBILE
            modcon = this.ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "ID").FirstOrDefault();
            // Skipped when the general settings flag swIvaindeducibileCosto.
            if (modcon != null && !Libreria.FunzioniNumeriche.IsNullOrZero(modcon.IdScheda) && this.DgContabilita.swIvaindeducibileCosto != true)
            {
                contabile = modcon.IdScheda == 0 ? null : PNCorrente.ListaConti.Where(z => z.IdScheda == modcon.IdScheda && z.TipoConto == "G").Select(x => x.ImportoDare).Sum();
                importo = contabile == null ? 0 : contabile.Value;

                contabile = modcon.IdScheda == 0 ? null : PNCorrente.ListaConti.Where(z => z.IdScheda == modcon.IdScheda && z.TipoConto == "G").Select(x => x.ImportoAvere).Sum();
                totrec = contabile == null ? 0 : contabile.Value;

                var differenza = Math.Abs(importo - totrec);

                var importoiva = Math.Abs(this.PNCorrente.ListaIva.Select(x => x.ImpostaIndetraibile).Sum());

                // The non-deductible VAT total, taken as an absolute value, must equal the net
                // movement on the "ID" account; a mismatch only warns.
                if (importoiva != differenza)
                    MessageBox.Show("Totale imposta indetraibile diverso", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }

            // A cost centre, appalto/commessa or cantiere on the header satisfies the check.
            // Otherwise a row must pass ctrCentroCosto and have stored cost lines.
            if (this.CausaleCorrente.swCentroCosti == true)
            {
                controlla = false;

                if (!(Libreria.FunzioniNumeriche.IsNullOrZero(this.PNCorrente.IdCentrocosto) && Libreria.FunzioniNumeriche.IsNullOrZero(this.PNCorrente.IdAppaltoCommessa) && Libreria.FunzioniNumeriche.IsNullOrZero(this.PNCorrente.IdCantiere)))
                    controlla = true;
                else
                {
                    foreach (var item in this.PNCorrente.ListaConti)
                    {
                        if (ctrCentroCosto(item) == true)
                        {
                            // ListaCosti is overwritten for each qualifying row and ends holding
                            // the last one read.
                            ListaCosti = LibreriaContabilita.MovimentiContabili.LeggiCosti(item.Id);
                            if (ListaCosti != null && ListaCosti.Count() != 0)
                                controlla = true;
                        }
                    }
                }
                // Only a warning; saving is not blocked.
                if (controlla == false)
                    MessageBox.Show("Manca centro di costo", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }

            // A client/supplier counterpart whose DataFineUtilizzo precedes the document date gets
            // an informational message.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(this.PNCorrente.Contropartita) && !string.IsNullOrEmpty(this.PNCorrente.TipoContropartita) && this.PNCorrente.TipoContropartita != "G")
            {
                GestioneAnagrafica.Model.ClientiFornitori itemq = ListaClientiFornitori.First(x => x.Id == PNCorrente.Contropartita);

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(itemq.DataFineUtilizzo) && !Libreria.FunzioniNumeriche.IsNullOrZero(PNCorrente.DataDocumento) && itemq.DataFineUtilizzo < PNCorrente.DataDocumento)
                    MessageBox.Show("Cliente/Fornitore obsoleto - " + itemq.RagionprineVane, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }

            // The pattern matches any type containing C, F or S anywhere. Each such row with a
            // linked card gets the same obsolescence check.
            foreach (var itemd in PNCorrente.ListaConti.Where(x => x.TipoConto != null && Regex.IsMatch(x.TipoConto, "[CFS]") && x.IdSchedaClifor != null))
            {
                itemcf = ListaClientiFornitori.First(x => x.Id == itemd.IdSchedaClifor);

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(itemcf.DataFineUtilizzo) && !Libreria.FunzioniNumeriche.IsNullOrZero(PNCorrente.DataDocumento) && itemcf.DataFineUtilizzo < PNCorrente.DataDocumento)
                    MessageBox.Show("Cliente/Fornitore obsoleto - " + itemcf.RagionprineVane, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }

            //solo per fatturazione elettronica
            if (ListaDettaglioFE == null || ListaDettaglioFE.Count() != 0)
                ListaDettaglioFE = LibreriaContabilita.MovimentiContabili.LeggiDettaglioFE(this.PNCorrente.Id);

            // ListaDettaglioFE was just reloaded from the entry id unless it was already an empty
            // list. Line totals must match the IVA imponibile within 0.01.
            if (ListaDettaglioFE != null && ListaDettaglioFE.Count() != 0)
            {
                decimal TotImpLinea = ListaDettaglioFE.Sum(x => x.PrezzoTotale);
                decimal TotImpIva = this.PNCorrente.ListaIva.Sum(x => x.Imponibile).Value;

                // A difference of exactly 0.01 passes. For example, 1000.00 against 1000.02 fails
                // and blocks the save despite the information icon.
                if (Math.Abs(TotImpLinea - TotImpIva) > 0.01m)
                {
                    MessageBox.Show("Totale imponibile IVA diverso imponibile fattura elettronica : " + TotImpLinea.ToString() + "-" + TotImpIva.ToString(), Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return false;
                }
            }

            // Reached only when no blocking check returned early.
            return ris;
        }
    }
}
