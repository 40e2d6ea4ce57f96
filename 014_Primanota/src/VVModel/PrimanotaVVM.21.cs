/*
 * Validates, saves and deletes the installments of an open item, moves an item and its effects to
 * a new client or supplier, builds and saves the withholding certificate and tax payment for a
 * journal record, and totals a list of installments. All methods work on state held by the view
 * model rather than on parameters: ScadenzaCorrente and PartitaAperta for installments, PNCorrente
 * and ModelloCorrente for the journal record and its model, and CertificazioneCorrente and
 * TributoCorrente for the certificate. ctrCertificazione loads or builds CertificazioneCorrente,
 * and AggiornaCertificazione and CancellaCertificazione then save or remove it. Errors are
 * reported through message boxes or VisualizzaMessaggio, not through exceptions.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using FatturazioneElettronica;
using Libreria;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Runs three checks in order and returns false at the first one that fails, after showing
        /// a warning, so the user sees only one message per call. It returns true only when all
        /// three pass.
        /// </summary>
        internal bool ctrImportoScadenza()
        {
            bool ctrImportoScadenzaRet = true;

            // Clears any earlier message first, so a warning from a previous failed check does not
            // stay on screen after a check passes.
            VisualizzaMessaggio(string.Empty, "S", "");

            // The amount may not drop below what is already recorded against the installment plus
            // any increase in the amount still to pay. For example, with Srenrilor 100, DaSaldare
            // 50 now against 30 in the previous installment, the minimum is 100 + 20 = 120, so an
            // amount of 110 fails.
            if ((ScadenzaCorrente.Importo < (ScadenzaCorrente.Srenrilor + (ScadenzaCorrente.DaSaldare - ScadenzaPrecedente.DaSaldare))))
            {
                VisualizzaMessaggio("Importo scadenza errato", "S", "W");
                return false;
            }

            // One installment on its own may not exceed the document total.
            if (ScadenzaCorrente.Importo > PNCorrente.TotaleRegistrazione)
            {
                VisualizzaMessaggio("Importo scadenza > totale documento", "S", "W");
                return false;
            }

            // Sums the amounts of every installment in the open item's list, and the result is
            // then compared with the document total.
            decimal TotaleScadenze = (decimal)((from x in PartitaAperta.ListaScadenze
                                                select x.Importo).Sum());

            // With an AggiornamentoIva of "-", installments carry the opposite sign, so the sum is
            // flipped before the comparison. For example, installments summing to -500 become 500
            // against a total of 500 and pass.
            if (ModelloCorrente.AggiornamentoIva == "-")
            {
                TotaleScadenze *= -1;
            }

            if (TotaleScadenze > PNCorrente.TotaleRegistrazione)
            {
                // The message shows the sum recomputed from the list without the sign flip, so on
                // a "-" model it can show a negative figure.
                VisualizzaMessaggio("Totale scadenze > totale documento " + (decimal)((from x in PartitaAperta.ListaScadenze
                                                                                       select x.Importo).Sum()), "S", "W");
                return false;
            }

            // Reached only when every check above has passed.
            return ctrImportoScadenzaRet;
        }



        /// <summary>
        /// Saves the current installment, then recomputes the totals of the open item and reloads
        /// it from storage by the Id of the recalculated object. After that it starts a new empty
        /// installment for input.
        /// </summary>
        internal void AggiornaScadenza()
        {
            Libreria.PartiteAperte.AggiornaScadenza(ScadenzaCorrente);
            PartitaAperta = Libreria.PartiteAperte.CalcoloTotaliScadenze(PartitaAperta);
            // A new empty installment replaces the saved one, so the next input does not edit the
            // record that was just written.
            ScadenzaCorrente = new Libreria.PartiteAperte.Partitescadenze();
            PartitaAperta = Libreria.PartiteAperte.GetPartita(PartitaAperta.Id);
            // Ends installment input mode.
            swInputScadenze = false;
        }

        /// <summary>
        /// Decides whether deletion is allowed through an if/else chain. The first matching branch
        /// wins, and when no branch matches the flag keeps its starting value of true.
        /// </summary>
        public void CancellaScadenza()
        {
            bool swCancellazione = true;

            // With no open item loaded there is nothing to delete from.
            if (PartitaAperta == null)
            {
                swCancellazione = false;
            }
            else if (PartitaAperta.Id == 0 || PartitaAperta.Srenrilor != 0)
            {
                // A record not yet saved (Id 0), or an open item with a nonzero Srenrilor, blocks
                // deletion.
                swCancellazione = false;
            }
            else if (ScadenzaCorrente != null && ScadenzaCorrente.DaSaldare != 0)
            {
                // A nonzero amount still to pay allows deletion, and because of the else-if, the
                // unpaid-bill check below is skipped in that case.
                swCancellazione = true;
            }
            else if (ScadenzaCorrente != null && ScadenzaCorrente.swInsoluta == true && !FunzioniNumeriche.IsNullOrZero(ScadenzaCorrente.IdNuovaScadenzaInsoluto))
            {
                // Reached only when DaSaldare is zero or the current installment is null. An
                // unpaid installment that already has a replacement installment linked cannot be
                // deleted.
                swCancellazione = false;
            }

            if (swCancellazione)
            {
                // No is the default button, so pressing Enter cancels, and answering No returns
                // without changing anything.
                if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;

                // Deletes the current installment, then reloads the open item and leaves input
                // mode.
                Libreria.PartiteAperte.CancellaScadenza(ScadenzaCorrente);
                // The open item is reloaded so bridator totals reflect the deletion.
                PartitaAperta = Libreria.PartiteAperte.GetPartita(PartitaAperta.Id);
                // Leaves installment input mode once the deletion is done.
                swInputScadenze = false;
            }
        }

        /// <summary>
        /// Moves the open item to the client or supplier now set as counterpart on the journal
        /// record. It acts only when a counterpart is present and its type is not "G", and only
        /// after the user confirms.
        /// </summary>
        internal void ModificaClifor()
        {
            if (PNCorrente != null && !FunzioniNumeriche.IsNullOrZero(PNCorrente.Contropartita) && PNCorrente.TipoContropartita != "G")
            {
                if (MessageBox.Show("Confermi l'aggiornamento del cliente/fornitore su partite ed effetti?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    // The new owner is set on the item before the provider call, so AggiornaClifor
                    // receives the updated item together with the current client's effect-grouping
                    // flag.
                    PartitaAperta.IdClifor = PNCorrente.Contropartita.Value;
                    provider.AggiornaClifor(PartitaAperta, CliforCorrente.swRaggruppamentoEffetti);
                    MessageBox.Show("Cliente/Fornitore aggiornato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            }

        }

        /// <summary>
        /// Loads the certificate for the current journal record, or fills a new one from that
        /// record. It then copies the withholding parameters from Dati770 and derives the fee, the
        /// Enasarco amount and, for purchase registers, the linked tax payment.
        /// </summary>
        internal void ctrCertificazione()
        {
            // Divisor that turns percentages into fractions in the Enasarco formulas below.
            int iPercMassimale = 100;

            CertificazioneCorrente = new LibreriaContabilita.Model.Certificazioni();
            // The certificate read from storage replaces the empty one created on the line above.
            CertificazioneCorrente = LibreriaContabilita.MovimentiContabili.GetCertificazione(PNCorrente.Id, "C");
            // Resets the tax payment with an empty list of uses, so code that counts uses finds
            // zero until a payment is loaded below.
            TributoCorrente = new Primanota.Model.Tributi();

            TributoCorrente.Utilizzo = new ObservableCollection<Primanota.Model.Tributiutilizzo>();

            // A new certificate takes bridator header from the journal record. This requires the
            // counterpart and document date to be set, because .Value is read.
            if (CertificazioneCorrente.Id == 0)
            {
                CertificazioneCorrente.IdAzienda = PNCorrente.IdAzienda;
                CertificazioneCorrente.Esercizio = PNCorrente.Esercizio;
                CertificazioneCorrente.TipoSoggetto = PNCorrente.TipoContropartita;
                CertificazioneCorrente.IdClifor = PNCorrente.Contropartita.Value;
                CertificazioneCorrente.DataDocumento = PNCorrente.DataDocumento.Value;
                CertificazioneCorrente.NumeroDocumento = PNCorrente.NumeroDocumento;
                CertificazioneCorrente.EsercizioEnasarco = PNCorrente.Esercizio;
            }

            // An existing certificate saved without an Enasarco year falls back to the journal
            // record's fiscal year, because that year is read with .Value in the cap calculation.
            if (FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.EsercizioEnasarco))
            {
                CertificazioneCorrente.EsercizioEnasarco = PNCorrente.Esercizio;
            }


            // Dati770 is taken from the company data whenever those data exist, and otherwise
            // whenever the register is neither purchases nor sales with the withholding flag on
            // the client. For a purchase register with no company data, Dati770 keeps the value it
            // already had.
            if (!(ModelloCorrente.RegistroIVA == "A" || (ModelloCorrente.RegistroIVA == "V" && CliforCorrente.swFattureVenditaRA == true)) ||
    Dati770Azienda != null)
            {
                Dati770 = Dati770Azienda;
            }

            // Every withholding parameter is copied from Dati770, so values stored on an existing
            // certificate are overwritten each time this runs.
            CertificazioneCorrente.Tributo = Dati770.CodiceTributo;
            CertificazioneCorrente.Causale = Dati770.CausalePagamento;
            CertificazioneCorrente.BaseImponibile = Dati770.BaseImponibile;
            CertificazioneCorrente.PercentualeRitenutaAcconto = Dati770.RitenutaAcconto;
            CertificazioneCorrente.PercentualeContributoCassa = Dati770.ContributoCassaPrevidenza;
            CertificazioneCorrente.CodiceIva = Dati770.IdCodiciIva;
            CertificazioneCorrente.CodiceIvaSpeseAnticipate = Dati770.CodiciIvaSpeseAnticipate;
            CertificazioneCorrente.BaseImponibileEnasarco = Dati770.BaseImponibileEnasarco;
            CertificazioneCorrente.PercentualeEnasarco = Dati770.Enasarco;
            CertificazioneCorrente.TipoCassaPrevidenza = Dati770.TipoCassaPrevidenza;

            CertificazioneCorrente.PercentualeContributoCassa02 = Dati770.ContributoCassaPrevidenza02;
            CertificazioneCorrente.TipoCassaPrevidenza02 = Dati770.TipoCassaPrevidenza02;


            // For documents dated after 2016, tax code "1038" is replaced by "1040". DataDocumento
            // must be set, because .Value is read here.
            if (PNCorrente.DataDocumento.Value.Year > 2016 && CertificazioneCorrente.Tributo == "1038")
            {
                CertificazioneCorrente.Tributo = "1040";
            }

            // Looks up the certificate's VAT code in the loaded list. The first match is used, and
            // null means the code is not present.
            var myCodiceIva = (from dati in ListaCodiciIva
                               where dati.Codice == CertificazioneCorrente.CodiceIva
                               select dati).FirstOrDefault();

            if (myCodiceIva == null)
            {
                // Without a VAT code the fee is not computed, but the Enasarco part below still
                // runs on the values copied above.
                MessageBox.Show("Manca codice IVA", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                // A null or zero document total leaves the fee as it was.
                if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.TotaleRegistrazione))
                {

                    // The fee starts from the document total less the amounts not subject to
                    // withholding and the advanced expenses. For example, a total of 1220 with 2
                    // not subject and no expenses gives 1218.
                    CertificazioneCorrente.Onorario = PNCorrente.TotaleRegistrazione - FunzioniNumeriche.ToDecimal(CertificazioneCorrente.NonSoggettoRitenuta);
                    CertificazioneCorrente.Onorario = CertificazioneCorrente.Onorario - FunzioniNumeriche.ToDecimal(CertificazioneCorrente.SpeseAnticipate);

                    // When an electronic invoice is loaded, bridator summary lines replace the VAT and
                    // contribution calculation in the else branch. Only the ordinary format with
                    // the four listed versions is handled, and any other format or version leaves
                    // the fee as computed above.
                    if (VVMFE != null)
                    {
                        // Only the "ORD" format has a case. Any other format leaves the fee at the
                        // value computed above, with no VAT or contribution removed.
                        switch (VVMFE.FormatoXml)
                        {
                            case "ORD":
                                //--------------FattureElettroniche12 
                                switch (VVMFE.VersioneXml)
                                {
                                    // The same steps repeat for each version and differ only in
                                    // which parsed object they read. Only the first invoice body
                                    // is used, and of the contribution entries only the first is
                                    // subtracted.
                                    case "v1.2":
                                        //--------------- Estrazione valori se presenti imponibile di bollo e cassa contributi su fattura elettronica 1.2
                                        if (VVMFE.Fe12Import != null)
                                        {
                                            // Each summary line subtracts bridator tax from the fee.
                                            // Lines with a nature code are moved from the fee into
                                            // advanced expenses, so the two amounts shift together
                                            // and their sum stays the same.
                                            foreach (var myImportoRiepilogo in VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
                                            {
                                                CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, myImportoRiepilogo.Imposta);

                                                if (myImportoRiepilogo.NaturaSpecified)
                                                {
                                                    // A line with a nature code has no VAT, so its whole
                                                    // taxable amount leaves the fee and is added to
                                                    // advanced expenses.
                                                    CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, myImportoRiepilogo.ImponibileImporto);
                                                    CertificazioneCorrente.SpeseAnticipate = FunzioniNumeriche.AggiungiValore(CertificazioneCorrente.SpeseAnticipate, myImportoRiepilogo.ImponibileImporto);
                                                }
                                            }
                                            //se è presente cassa contributi lo sottraggo dall'onorario
                                            if (VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa);
                                        }
                                        break;
                                    // Same extraction as above, read from the parsed version 1.2.1
                                    // invoice when it is loaded.
                                    case "v1.2.1":
                                        //--------------- Estrazione valori se presenti imponibile di bollo e cassa contributi su fattura elettronica 1.2.1
                                        if (VVMFE.Fe121Import != null)
                                        {
                                            foreach (var myImportoRiepilogo in VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
                                            {
                                                CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, myImportoRiepilogo.Imposta);

                                                if (myImportoRiepilogo.NaturaSpecified)
                                                {
                                                    CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, myImportoRiepilogo.ImponibileImporto);
                                                    CertificazioneCorrente.SpeseAnticipate = FunzioniNumeriche.AggiungiValore(CertificazioneCorrente.SpeseAnticipate, myImportoRiepilogo.ImponibileImporto);
                                                }
                                            }
                                            //se è presente cassa contributi lo sottraggo dall'onorario
                                            if (VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa);
                                        }
                                        break;
                                    // Same extraction as above, read from the parsed version 1.2.2
                                    // invoice when it is loaded.
                                    case "v1.2.2":
                                        //--------------- Estrazione valori se presenti imponibile di bollo e cassa contributi su fattura elettronica 1.2.2
                                        if (VVMFE.Fe122Import != null)
                                        {
                                            foreach (var myImportoRiepilogo in VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
                                            {
                                                CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, myImportoRiepilogo.Imposta);

                                                if (myImportoRiepilogo.NaturaSpecified)
                                                {
                                                    CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, myImportoRiepilogo.ImponibileImporto);
                                                    CertificazioneCorrente.SpeseAnticipate = FunzioniNumeriche.AggiungiValore(CertificazioneCorrente.SpeseAnticipate, myImportoRiepilogo.ImponibileImporto);
                                                }
                                            }
                                            //se è presente cassa contributi lo sottraggo dall'onorario
                                            if (VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa);
                                        }
                                        break;
                                    // Same extraction as above, read from the parsed version 1.2.3
                                    // invoice when it is loaded.
                                    case "v1.2.3":
                                        //--------------- Estrazione valori se presenti imponibile di bollo e cassa contributi su fattura elettronica 1.2.3
                                        if (VVMFE.Fe123Import != null)
                                        {
                                            foreach (var myImportoRiepilogo in VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
                                            {
                                                CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, myImportoRiepilogo.Imposta);

                                                if (myImportoRiepilogo.NaturaSpecified)
                                                {
                                                    CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, myImportoRiepilogo.ImponibileImporto);
                                                    CertificazioneCorrente.SpeseAnticipate = FunzioniNumeriche.AggiungiValore(CertificazioneCorrente.SpeseAnticipate, myImportoRiepilogo.ImponibileImporto);
                                                }
                                            }
                                            //se è presente cassa contributi lo sottraggo dall'onorario
                                            if (VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                                                CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa);
                                        }
                                        break;
                                }
                                break;
                        }
                    }
                    else
                    {
                        // When the VAT code has no AgenziaViaggi value, the tax that
                        // Varie.CalcoloImposta computes on the fee with this code is taken off the
                        // fee. Codes with that value keep VAT in the fee.
                        if (myCodiceIva.AgenziaViaggi == null)
                        {
                            CertificazioneCorrente.Onorario = FunzioniNumeriche.SottraiValore(CertificazioneCorrente.Onorario, Varie.CalcoloImposta(CertificazioneCorrente.Onorario.Value, CertificazioneCorrente.CodiceIva, true));
                        }

                        if (!FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.PercentualeContributoCassa))
                        {
                            // Turns the contribution percentage into a divisor, rounded to two
                            // decimals. For example, 4 gives (4 + 100) / 100 = 1.04.
                            decimal dPercContributoCassa = FunzioniNumeriche.Arrotonda((FunzioniNumeriche.ToDecimal(CertificazioneCorrente.PercentualeContributoCassa) + 100) / 100, 2);
                            // Divides out the contribution already included in the fee. For
                            // example, 1000 / 1.04 = 961.538..., rounded to 961.54.
                            CertificazioneCorrente.Onorario = FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(CertificazioneCorrente.Onorario / dPercContributoCassa), 2);
                        }
                    }
                }

            }

            //Calcolo enasarco
            if (!FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.PercentualeEnasarco) && !FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.BaseImponibileEnasarco))
            {
                // The effective rate is the Enasarco percentage applied to the share of the gross
                // amount that is taxable for Enasarco. For example, 8.5 with a base of 50 gives
                // 8.5 × 50 / 100 = 4.25.
                decimal dPercEnasarco = ((CertificazioneCorrente.PercentualeEnasarco * CertificazioneCorrente.BaseImponibileEnasarco) / iPercMassimale).Value;
                // Applies the effective rate to the gross amount. For example, 2000 × 4.25 / 100 =
                // 85.00.
                CertificazioneCorrente.Enasarco = FunzioniNumeriche.Arrotonda((CertificazioneCorrente.CorrispettivoLordo * dPercEnasarco) / 100, 2);

                // When the gross amount yields nothing but there is an amount not subject to
                // withholding, the rate is applied to that amount instead.
                if (FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.Enasarco) && !FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.NonSoggettoRitenuta) && !FunzioniNumeriche.IsNullOrZero<decimal>(dPercEnasarco))
                {
                    //relativo a L827 - marca da bollo non soggetta a ritenuta
                    CertificazioneCorrente.Enasarco = FunzioniNumeriche.Arrotonda(((CertificazioneCorrente.NonSoggettoRitenuta * dPercEnasarco) / iPercMassimale).Value, 2);
                }

                //--------------------Calcolo massimale enasarco
                if (!FunzioniNumeriche.IsNullOrZero(Dati770.MassimaleEnasarco))
                {
                    // Fetches the Enasarco already recorded for the company, the Enasarco year,
                    // this certificate's Id and the counterpart, to compare against the yearly
                    // cap.
                    decimal TotaleEneasarco = LibreriaContabilita.MovimentiContabili.TotaleEneasarco(PNCorrente.IdAzienda, CertificazioneCorrente.EsercizioEnasarco.Value, CertificazioneCorrente.Id, PNCorrente.Contropartita);
                    decimal TotaleMaggiorato = TotaleEneasarco + FunzioniNumeriche.ToDecimal(CertificazioneCorrente.Enasarco);

                    // Over the cap, only the remaining headroom is charged. For example, with a
                    // cap of 3000, 2950 already recorded and 85 now, the total would be 3035, so
                    // 50 is charged.
                    if (TotaleMaggiorato > Dati770.MassimaleEnasarco)
                    {
                        CertificazioneCorrente.Enasarco = Dati770.MassimaleEnasarco - TotaleEneasarco;
                    }
                }

                // This flag clears the amount after the cap check, so it overrides every result
                // above.
                if (CertificazioneCorrente.swNoCalcoloEnasarco == true)
                {
                    CertificazioneCorrente.Enasarco = null;
                }
            }

            // Links the certificate to the journal record, for both new and existing certificates.
            CertificazioneCorrente.IdPrimaNota = PNCorrente.Id;

            // A tax payment is loaded only for purchase registers. In other cases TributoCorrente
            // stays the empty one created above.
            if (ModelloCorrente.RegistroIVA == "A")
            {
                TributoCorrente = provider.GetTributo(PNCorrente.Id);
            }
        }

        /// <summary>
        /// Does nothing when no tax payment is held. A payment that already has uses locks the
        /// certificate grid, and otherwise focus moves to the fee box.
        /// </summary>
        public void FocusCertificazione()
        {
            if (TributoCorrente != null)
            {
                // Once a tax payment has uses, the certificate grid is locked so bridator amounts
                // cannot diverge from what was paid.
                if (TributoCorrente.Utilizzo.Count() != 0)
                {
                    UCPNG.grdCertificazione.IsEnabled = false;
                }
                else
                {
                    UCPNG.txtOnorario.Focus();
                }
            }
        }

        /// <summary>
        /// Checks the reason, the tax code and, when advanced expenses exist, their VAT code, in
        /// that order. The first missing item shows an error, and nothing is saved or recalculated.
        /// </summary>
        internal void AggiornaCertificazione()
        {
            if (string.IsNullOrEmpty(CertificazioneCorrente.Causale))
            {
                MessageBox.Show("Inserire causale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else if (string.IsNullOrEmpty(CertificazioneCorrente.Tributo))
            {
                MessageBox.Show("Inserire tributo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else if (string.IsNullOrEmpty(CertificazioneCorrente.CodiceIvaSpeseAnticipate) && !FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.SpeseAnticipate))
            {
                MessageBox.Show("Inserire codice IVA spese anticipate", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                // The certificate is saved before the tax payment, and the payment copies its tax
                // code and withholding amount.
                LibreriaContabilita.MovimentiContabili.AggiornaCertificazione(CertificazioneCorrente);

                // Only purchase registers keep a tax payment in step with the certificate.
                if (ModelloCorrente.RegistroIVA == "A")
                {
                    TributoCorrente = provider.GetTributo(PNCorrente.Id);
                    // Id 0 means no payment exists for this journal record yet, so a new one is
                    // filled and saved.
                    if (TributoCorrente.Id == 0)
                    {
                        TributoCorrente.IdAzienda = PNCorrente.IdAzienda;
                        TributoCorrente.Anno = PNCorrente.Esercizio;
                        // The month of the payment comes from the registration date, not the
                        // document date.
                        TributoCorrente.Mese = PNCorrente.DataRegistrazione.Month;
                        TributoCorrente.Tipo = "E";
                        TributoCorrente.Codice = CertificazioneCorrente.Tributo;
                        // The fiscal year is written zero-padded to four digits.
                        TributoCorrente.PeriodoDa = PNCorrente.Esercizio.ToString("0000");
                        TributoCorrente.Provenienza = "C";
                        TributoCorrente.IdProvenienza = PNCorrente.Id;
                        // The payment amount is the withholding held on the certificate.
                        TributoCorrente.Importo = CertificazioneCorrente.RitenutaAcconto;
                        TributoCorrente.TipoImporto = "D";

                        provider.AggiornaTributo(TributoCorrente);
                    }
                    else
                    {
                        // A payment that already has uses is left unchanged, so what was paid is
                        // kept. The user is only told, and the VAT rebuild below still runs.
                        if (TributoCorrente.Utilizzo.Count() != 0)
                        {
                            MessageBox.Show("ATTENZIONE!! Risultano utilizzi legati al tributo,il tributo non verrà modificato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        }
                        else
                        {
                            // Without uses, the month, code, period and amount are refreshed from
                            // the current certificate and registration date.
                            TributoCorrente.Mese = PNCorrente.DataRegistrazione.Month;
                            TributoCorrente.Codice = CertificazioneCorrente.Tributo;
                            TributoCorrente.PeriodoDa = PNCorrente.Esercizio.ToString("0000");
                            TributoCorrente.Importo = CertificazioneCorrente.RitenutaAcconto;
                            provider.AggiornaTributo(TributoCorrente);
                        }

                    }
                }

                // CreaIva runs first and PannelloIva second, and both run only after a successful
                // save.
                CreaIva();
                PannelloIva();
            }
        }

        /// <summary>
        /// Asks for confirmation, with No as the default. A stored certificate has its tax payment
        /// deleted first and then the certificate itself.
        /// </summary>
        internal void CancellaCertificazione()
        {
            if (MessageBox.Show("Confermi la cancellazione della certificazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // A certificate that was never saved (Id 0) has nothing in storage to delete.
            if (CertificazioneCorrente.Id != 0)
            {
                // The tax payment is deleted by journal record Id, because that is how it is
                // linked to the certificate.
                LibreriaContabilita.MovimentiContabili.CancellaTributo(PNCorrente.Id);
                LibreriaContabilita.MovimentiContabili.CancellaCertificazione(CertificazioneCorrente.Id);
            }

            // Rebuilds CertificazioneCorrente from the journal record, so the form shows
            // recalculated values in place of the deleted ones.
            ctrCertificazione();

            // The message is shown after a confirmed delete, even when nothing was stored.
            MessageBox.Show("Cancellazione effettuata?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }


        /// <summary>
        /// Sums amounts and discounts separately for client ("C") and supplier ("F") installments.
        /// It also computes a signed residual.
        /// </summary>
        public void CalcoloTotaliScadenze()
        {
            TotaliScadenze = new Primanota.Model.TotaliScadenze();

            // Installments of any other type count in none of the four sums.
            TotaliScadenze.ClienteImporto = (from x in ListaScadenze
                                             where x.TipoClifor == "C"
                                             select x).Sum(s => s.Importo);

            TotaliScadenze.ClienteAbbuono = (from x in ListaScadenze
                                             where x.TipoClifor == "C"
                                             select x).Sum(s => s.Abbuono);

            TotaliScadenze.FornitoreImporto = (from x in ListaScadenze
                                               where x.TipoClifor == "F"
                                               select x).Sum(s => s.Importo);

            TotaliScadenze.FornitoreAbbuono = (from x in ListaScadenze
                                               where x.TipoClifor == "F"
                                               select x).Sum(s => s.Abbuono);

            // Residuo starts at zero before the loop.
            TotaliScadenze.Residuo = 0;

            foreach (Libreria.PartiteAperte.Scadenze iPartita in ListaScadenze)
            {
                // Client residuals count as negative and all other types as positive. For example,
                // a client residual of 300 and a supplier residual of 100 give -300 + 100 = -200.
                if (iPartita.TipoClifor == "C")
                    TotaliScadenze.Residuo -= iPartita.Residuo;
                else
                    TotaliScadenze.Residuo += iPartita.Residuo;
            }

            // Saldo is read from the totals object created at the start of this method.
            TotaliScadenze.Residuo -= TotaliScadenze.Saldo;

            // Starts a new empty payment entry and clears swScadenza.
            IncPagCorrente = new Libreria.PartiteAperte.Scadenze();

            swScadenza = false;
        }
    }
}
