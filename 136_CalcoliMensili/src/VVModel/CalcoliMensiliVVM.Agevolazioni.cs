/*
 * Builds the agricultural-relief rows of the INPS declaration from payslip items, sets the advance
 * TFR revaluation coefficient, and books hiring incentives. The agricultural step reads the
 * payslip items and the employee's retribution list, adding, updating or removing one row per
 * retribution code and municipality. The incentive step first books the amounts already stored for
 * the same fiscal code and incentive as a negative "CI" entry, then books the newly computed
 * total. It also writes the per-record share back to the employee before exposing it on the
 * payslip.
 */
using CalcoliMensili.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaPaghe;
using LibreriaPaghe.Model;
using System;
using System.Collections.Generic;
using System.Linq;

namespace CalcoliMensili.VVModel
{
    /// <summary>
    /// Classe contenente la vista del programma di generazione del calcolo mensile
    /// </summary>
    public partial class CalcoliMensiliVVM : System.ComponentModel.INotifyPropertyChanged
    {
        private void EsponiAgevolazioneAgricoli(Aziendeenti enteinpsdmag, Cedolini cedolino, Uniemenspadipendenti dipagricolo, string tipomanodopera)
        {
            // The municipality comes from the INPS entity's DAComune, but a non-empty
            // DAComuneLavoro on the current activity takes precedence.
            Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(z => z.CodiceCatastale == enteinpsdmag.DAComune);
            if (!string.IsNullOrEmpty(AttivitaCorrente.DAComuneLavoro)) comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(z => z.CodiceCatastale == AttivitaCorrente.DAComuneLavoro);

            // Only items with both a linked item definition and a product value are considered.
            foreach (Cedolinicorpo cedentry in cedolino.Vocicorpo.Where(x => x.IdVoce.HasValue && x.Prodotto.HasValue))
            {
                string codiceretribuzione = string.Empty;
                decimal imponibilemens = 0;
                var voce = ListaVoci.FirstOrDefault(x => x.Id == cedentry.IdVoce);
                // Only the six listed DM codes produce a retribution code; any other item leaves
                // codiceretribuzione empty and is skipped below.
                if (voce.CodiceDm == "L024" || voce.CodiceDm == "L025" || voce.CodiceDm == "L026" || voce.CodiceDm == "L098" || voce.CodiceDm == "L099" || voce.CodiceDm == "L100")
                {
                    decimal prodottomens = 0;
                    // The monthly amount is the base amount split over the months stored in
                    // TredicesimaMese, truncated to whole units; e.g. 1000 over 3 months gives
                    // 333.33, truncated to 333.
                    if (!FunzioniNumeriche.IsNullOrZero(cedolino.TredicesimaMese))
                    {
                        int mensiliquidate = (int)cedolino.TredicesimaMese;
                        prodottomens = Math.Truncate(cedentry.DatoBase.Value / mensiliquidate);
                    }
                    // For L100 with no monthly split, the item's product is used as the monthly
                    // amount instead.
                    if (voce.CodiceDm == "L100" && prodottomens == 0) prodottomens = cedentry.Prodotto.Value;

                    // Code "7" never sets imponibilemens, so its Retribuzione is left unchanged;
                    // codes "9" and "8" carry the monthly amount.
                    switch (voce.CodiceDm)
                    {
                        case "L024":
                        case "L094":
                        case "L098":
                            codiceretribuzione = "7";
                            break;
                        case "L025":
                        case "L099":
                            codiceretribuzione = "9";
                            imponibilemens = prodottomens;
                            break;
                        case "L026":
                        case "L095":
                        case "L100":
                            codiceretribuzione = "8";
                            imponibilemens = prodottomens;
                            break;
                    }
                }

                if (!string.IsNullOrEmpty(codiceretribuzione))
                {
                    // Cerco se esiste già
                    Uniemenspadipendentiretribuzione unirettrib = dipagricolo.ListaUniemenspadipendentiretribuzione.FirstOrDefault(x => x.CodiceRetribuzione == codiceretribuzione && x.CodiceIstatFondo == comune.CodiceDmag.ToString("000000"));
                    if (unirettrib == null) unirettrib = CreaUniemenspadipendentiretribuzione(enteinpsdmag, dipagricolo, codiceretribuzione, comune, cedolino);

                    // Each matching item adds its product to the row's relief amount.
                    unirettrib.ImportoAgevolazione = FunzioniNumeriche.AggiungiValore(unirettrib.ImportoAgevolazione, cedentry.Prodotto);
                    if (!FunzioniNumeriche.IsNullOrZero(unirettrib.ImportoAgevolazione))
                    {
                        // The cast to int drops the decimals of the monthly amount.
                        if (imponibilemens != 0) unirettrib.Retribuzione = (int)imponibilemens;

                        // Nel caso di manodopera salariale, si espongono la retribuzione teorica mensile e il numero di mensilità contrattuali
                        if (tipomanodopera == "2" && !FunzioniNumeriche.IsNullOrZero(cedolino.RetribuzioneTeorica))
                        {
                            unirettrib.RetribTeoricaMens = (int)cedolino.RetribuzioneTeorica;
                            // The number of contractual monthly payments is stored scaled by 1000,
                            // e.g. 14 becomes 14000.
                            unirettrib.NumMensContr = cedolino.Contratto.NumeroMensilita * 1000;
                        }
                    }
                    else
                    {
                        // A row whose accumulated relief nets to zero is dropped from the
                        // employee's list.
                        dipagricolo.ListaUniemenspadipendentiretribuzione.Remove(unirettrib);
                    }
                }
            }
        }

        /// <summary>
        /// Imposta il coefficiente per il TFR quote anticipate
        /// </summary>
        internal void ImpostaCoefficienteTFRAcconto()
        {
            // The coefficient is set only when the current month is 11; in every other month the
            // previous value stays.
            if (MeseCorrente != 11) return;

            DatiVariabili datimensili = new DatiVariabili(AnnoCorrente - 1, MeseCorrente);
            // The default is entry 12 of the revaluation coefficients loaded for the previous year
            // and the same month.
            CoefficienteTFRAcconto = datimensili.CoefficientiRivalutazione[12];

            // For this one year the coefficient is not taken from the table but from the RIVALTFR
            // parameter record, with 1.03 as the fallback.
            if (AnnoCorrente == 2023)
            {
                CoefficienteTFRAcconto = 1.03M;
                var record = TabellaParametri.LetturaTabella<Tabelle>("RIVALTFR", new Tabelle()).FirstOrDefault(x => x.Codice == "2023");
                if (record != null)
                {
                    CoefficienteTFRAcconto = Convert.ToDecimal(record.Descrizione);
                    // A stored value outside the range 1 to 1.2 is discarded and the fallback 1.03
                    // is used.
                    if (CoefficienteTFRAcconto < 1 || CoefficienteTFRAcconto > 1.2M) CoefficienteTFRAcconto = 1.03M;
                }
                else
                {
                    // With no stored record, a new one with the year code is prepared so the
                    // chosen value can still be saved.
                    record = new Tabelle { Codice = "2023" };
                }

                Controlli.InputBox ins = new Controlli.InputBox("Imposta il coefficiente nella forma montante", Controlli.TipoTexbox.Decimale, 1, 8);
                ins.Valore = CoefficienteTFRAcconto;
                ins.ShowDialog();
                // The user can confirm or change the proposed coefficient; if the dialog returns
                // no value, the proposal is kept.
                if (ins.Valore != null) CoefficienteTFRAcconto = ins.ValoreDecimale;

                record.Descrizione = CoefficienteTFRAcconto.ToString(); ;
                // The chosen value is written back to the table so later runs propose it again.
                TabellaParametri.AggiornaTabella(record, "RIVALTFR");
            }
        }

        /// <summary>
        /// Funzione che effettua il calcolo degli incentivi
        /// </summary>
        /// <param name="dipendente">Dipendente su cui effettuare il calcolo</param>
        /// <param name="cedolino">Cedolino</param>
        /// <param name="posizione">Posizione</param>
        internal void CalcoloIncentivi(Uniemensdipendenti dipendente, Cedolini cedolino, Posizioni posizione)
        {
            // Each of the two incentive slots is calculated independently.
            if (!string.IsNullOrEmpty(dipendente.IncentivoTipo)) CalcoloIncentivo(dipendente, cedolino, posizione, dipendente.IncentivoTipo);
            if (!string.IsNullOrEmpty(dipendente.IncentivoTipo2)) CalcoloIncentivo(dipendente, cedolino, posizione, dipendente.IncentivoTipo2);
        }

        /// <summary>
        /// Funzione che effettua il calcolo effettivo di un incentivo
        /// </summary>
        /// <param name="dipendente">Dipendente su cui effettuare il calcolo</param>
        /// <param name="cedolino">Cedolino</param>
        /// <param name="posizione">Posizione</param>
        /// <param name="codiceincentivo">Codice dell'incentivo</param>
        internal void CalcoloIncentivo(Uniemensdipendenti dipendente, Cedolini cedolino, Posizioni posizione, string codiceincentivo)
        {
            // Used to book the previously stored incentive amounts as a negative entry.
            int coefficiente = -1; // Impostare il coefficiente in negativo
            // The period in yyyymm form, year times 100 plus month, comparable with the
            // incentive's Decorrenza.
            int periodocorrente = (this.AnnoCorrente * 100) + this.MeseCorrente;
            Incentiviinps incentivo = ListaIncentiviInps.FirstOrDefault(x => x.Codice == codiceincentivo);
            // Unknown codes and the three listed codes are not calculated here.
            if (incentivo == null || incentivo.Codice == "ACAS" || incentivo.Codice == "ELAM" || incentivo.Codice == "ASPI") return;
            if (!FunzioniNumeriche.IsNullOrZero(incentivo.Decorrenza) && periodocorrente < incentivo.Decorrenza) return;

            // Controllo di trasformazione del rapporto
            if (incentivo.swControlloTrasformazione == true)
            {
                // When the contract has a transformation date and the payslip variant starts
                // before it, no incentive is applied.
                if (!FunzioniNumeriche.IsNullOrZero(cedolino.Rapporto.DataTrasformazioneTI) && cedolino.Variante.Decorrenza < cedolino.Rapporto.DataTrasformazioneTI) return;
            }

            // Identifico il prospetto contabile di riferimento
            Prospetticontabili prospetto = IdentificaProspettiContabiliOrdinario(cedolino);

            // Sums the amounts already stored for this fiscal code and incentive, from the first
            // and the second incentive slot.
            decimal? imponibilecorrente = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo == codiceincentivo).Select(s => s.IncentivoImporto).Sum();
            decimal? imponibilecorrente2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo2 == codiceincentivo).Select(s => s.IncentivoImporto2).Sum();
            decimal? sommaimponibilecorrente = FunzioniNumeriche.AggiungiValore(imponibilecorrente, imponibilecorrente2);

            // The stored amounts are booked negated under "CI", so the fresh total booked
            // afterwards replaces them rather than adding to them.
            if (!FunzioniNumeriche.IsNullOrZero(sommaimponibilecorrente))
                ProspettoContabileAggiungi(prospetto, "CI", 2, false, sommaimponibilecorrente * coefficiente);

            // The incentive is recomputed only when the employee record has a taxable amount.
            if (!FunzioniNumeriche.IsNullOrZero(dipendente.Imponibile))
            {
                // Parte relativa all'aggiornamento del campo relativo alla tipologia agevolazione
                decimal totaleimponibile = 0;
                decimal contributo = 0;
                decimal contributososp = 0;
                // The provider returns the contribution and its suspended part through the ref
                // parameters.
                provider.CalcoloIncentivo(incentivo, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref contributo, ref contributososp, dipendente.Qualifica3);
                totaleimponibile = contributo + contributososp;
                // The record's share is the contribution minus what other records with the same
                // fiscal code already hold for this incentive; e.g. 300 with 100 held elsewhere
                // leaves 200.
                decimal ar = contributo - PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo == codiceincentivo).Select(s => s.IncentivoImporto).Sum().ToDecimal();
                ar -= PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo2 == codiceincentivo).Select(s => s.IncentivoImporto2).Sum().ToDecimal();
                string protocollo = null;
                // The slot whose code matches receives the share, and the protocol comes from the
                // matching slot of the employment relationship.
                if (dipendente.IncentivoTipo == codiceincentivo)
                {
                    dipendente.IncentivoImporto = ar;
                    if (!string.IsNullOrEmpty(cedolino.Rapporto.IncentivoProtocollo)) protocollo = cedolino.Rapporto.IncentivoProtocollo;
                }
                else
                {
                    dipendente.IncentivoImporto2 = ar;
                    if (!string.IsNullOrEmpty(cedolino.Rapporto.IncentivoProtocollo2)) protocollo = cedolino.Rapporto.IncentivoProtocollo2;
                }
                // The full total, including the suspended part, is booked under "CI", while the
                // employee record keeps only the share computed above.
                ProspettoContabileAggiungi(prospetto, "CI", 2, false, totaleimponibile);

                // Esposizione in cedolino "Incentivo previdenziale"
                IncentivoInfoAggCorrente(dipendente, codiceincentivo, ar, cedolino.Rapporto.Id, protocollo);
            }
        }
    }
}
