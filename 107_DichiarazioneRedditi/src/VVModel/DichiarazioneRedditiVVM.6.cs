/*
 * Builds the VAT-return figures for one activity and year from the class's shared lists and writes
 * them through AggiornaDatiModiva and AggiornaDatiVoce. First it nets the column-5 income items
 * against rows L8, L9 and L10 into a year-dependent VF key. Then it walks the periodic VAT
 * settlements, accumulating credits, payments and interest and writing one VH row per period. Next
 * it totals the VT rows from ledger entries and receipts. Finally it writes the VL and INT rows
 * and sets swNoVersamenti. It reads Esercizio, ListaVociRedditi, ListaCausali, ListaClifor,
 * ListaCorrispettivi, swIvaVL8 and swIvaAccontoVH, and it replaces ListaLiquidazioniIva and
 * appends to CalcoloPassaggio.
 */
namespace DichiarazioneRedditi.VVModel
{
    using System;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Data;
    using System.Linq;
    using System.Windows;

    using global::Controlli;

    using DichiarazioneRedditi.Model;

    using GestioneAnagrafica.DataAccess;

    using global::Libreria;

    using LibreriaContabilita;
    using LibreriaContabilita.Model;

    using Microsoft.EntityFrameworkCore;

    /// <summary>The dichiarazione redditi vvm.</summary>
    public partial class DichiarazioneRedditiVVM : INotifyPropertyChanged
    {
        /// <summary>The altri dati.</summary>
        /// <param name="attivita">The attivita.</param>
        /// <param name="datiannuali">The datiannuali.</param>
        private void AltriDati(Aziendeattivita attivita, Aziendeattivitadatiannuali datiannuali)
        {
            string vf = string.Empty;
            // Years outside 2015–2024 match no case, so vf stays empty and the key written after
            // the netting is just the "d" suffix.
            switch (this.Esercizio)
            {
                case 2015:
                    vf = "VF25";
                    break;
                case 2016:
                case 2017:
                case 2018:
                case 2019:
                case 2020:
                case 2021:
                    vf = "VF27";
                    break;
                case 2022:
                case 2023:
                case 2024:
                    vf = "VF29";
                    break;
            }

            decimal? TotRigo = new decimal?(0);

            // Only items with a "+" or "-" sign and a nonzero value change the total; items with
            // any other sign are skipped.
            foreach (Vociredditi itemv in this.ListaVociRedditi.Where(x => x.Colonna == 5))
            {
                DatiRedditi red = this.CercaDatiModiva(itemv, attivita);

                if (red.Valore != 0)
                {
                    if (itemv.Segno == "+")
                    {
                        TotRigo = Libreria.FunzioniNumeriche.AggiungiValore(TotRigo, red.Valore);
                    }

                    if (itemv.Segno == "-")
                    {
                        TotRigo = Libreria.FunzioniNumeriche.SottraiValore(TotRigo, red.Valore);
                    }
                }
            }

            // Each of the three deductions is applied only if its row/column item exists in
            // ListaVociRedditi, so a missing item just leaves TotRigo unchanged.
            Vociredditi cVoce = this.ListaVociRedditi.FirstOrDefault(x => x.Riga == "L8" && x.Colonna == 4);
            if (cVoce != null)
            {
                DatiRedditi redd = this.CercaDatiModiva(cVoce, attivita);

                TotRigo = Libreria.FunzioniNumeriche.SottraiValore(TotRigo, redd.Valore);
            }

            cVoce = this.ListaVociRedditi.FirstOrDefault(x => x.Riga == "L9" && x.Colonna == 4);
            if (cVoce != null)
            {
                DatiRedditi red9 = this.CercaDatiModiva(cVoce, attivita);

                TotRigo = Libreria.FunzioniNumeriche.SottraiValore(TotRigo, red9.Valore);
            }

            cVoce = this.ListaVociRedditi.FirstOrDefault(x => x.Riga == "L10" && x.Colonna == 2);
            if (cVoce != null)
            {
                DatiRedditi red10 = this.CercaDatiModiva(cVoce, attivita);

                TotRigo = Libreria.FunzioniNumeriche.SottraiValore(TotRigo, red10.Valore);
            }

            // For example, with Esercizio 2020 the netted total is written under "VF27d".
            this.AggiornaDatiModiva(vf + "d", attivita, TotRigo);

            // This overwrites the shared ListaLiquidazioniIva, so the loop below and any later
            // reader see the settlements for this year and periodicity.
            this.ListaLiquidazioniIva = LiquidazioneIva.GetLiquidazioneIva(this.Esercizio, datiannuali.PeriodicitaIva, datiannuali.VersamentoIVTrimestre);

            decimal? CreditoIva = new decimal?(0);
            decimal? CreditoInCompensazione = new decimal?(0);

            decimal? VersatoAcconto = new decimal?(0);

            decimal? VersatoRate = new decimal?(0);

            decimal? InteressiIvaTrimIntermedio = new decimal?(0);

            decimal? InteressiIvaTrimIntermedio1 = new decimal?(0);

            decimal? InteressiIvaTrimIntermedio2 = new decimal?(0);

            decimal? CreditoInPassivoRichiestoNext = new decimal?(0);

            decimal? CreditiImposta = new decimal?(0);
            decimal? CreditiImposta12 = new decimal?(0);

            // The month-13 record holds the annual figures. Its resets of CreditoIva and
            // CreditoInCompensazione clear only what was added by months that came before it in
            // the list, so the list's order affects the result.
            foreach (Liquidazioneiva mese in this.ListaLiquidazioniIva)
            {
                if (mese.Mese <= 9)
                {
                    CreditoIva = Libreria.FunzioniNumeriche.AggiungiValore(CreditoIva, mese.CreditoRimborso);
                    CreditoInCompensazione = Libreria.FunzioniNumeriche.AggiungiValore(CreditoIva, mese.CreditoUtilizzareF24);
                }

                if (mese.Mese == 13)
                {
                    // When ModelloIvaAnnuale is "N" or "Q", the credit accumulated from months 1–9
                    // is kept. For any other value it is zeroed.
                    if (datiannuali.ModelloIvaAnnuale != "N" && datiannuali.ModelloIvaAnnuale != "Q")
                    {
                        CreditoIva = 0;
                    }

                    // The F24 compensation credit is kept for "N", "T" and "Q" and zeroed
                    // otherwise, so "T" keeps compensation but not CreditoIva.
                    if (datiannuali.ModelloIvaAnnuale != "N" && datiannuali.ModelloIvaAnnuale != "T" && datiannuali.ModelloIvaAnnuale != "Q")
                    {
                        CreditoInCompensazione = 0;
                    }

                    if (this.swIvaVL8)
                    {
                        this.AggiornaDatiModiva("VL8", attivita, mese.CreditoIvaIniziale);
                    }

                    // The annual advance is counted twice: it is written to VH13 (when
                    // swIvaAccontoVH is set) and it is also included in VersatoRate for VL29.
                    VersatoAcconto = mese.AccontoVersato;
                    VersatoRate = Libreria.FunzioniNumeriche.AggiungiValore(VersatoRate, VersatoAcconto);
                }

                // A month's payment counts only when swImportoNonVersato is null or false; months
                // flagged as not paid add nothing to VL29.
                if (mese.Mese < 13 && (mese.swImportoNonVersato == null || mese.swImportoNonVersato == false))
                {
                    VersatoRate = Libreria.FunzioniNumeriche.AggiungiValore(VersatoRate, mese.ImportoVersato);
                }

                // Only the quarter-end months 3, 6 and 9 supply interest, and each assignment
                // replaces rather than adds to the value.
                if (mese.Mese == 3)
                {
                    InteressiIvaTrimIntermedio = mese.InteressiLiquidazione;
                }

                if (mese.Mese == 6)
                {
                    InteressiIvaTrimIntermedio1 = mese.InteressiLiquidazione;
                }

                if (mese.Mese == 9)
                {
                    InteressiIvaTrimIntermedio2 = mese.InteressiLiquidazione;
                }

                // Tax credits from months 1–12 go to VL28, and the annual record's credits go
                // separately to VL34.
                if (mese.Mese != 13)
                {
                    CreditiImposta = Libreria.FunzioniNumeriche.AggiungiValore(CreditiImposta, mese.CreditiImposta);
                }

                if (mese.Mese == 13)
                {
                    CreditiImposta12 = Libreria.FunzioniNumeriche.AggiungiValore(CreditiImposta12, mese.CreditiImposta);
                }

                var ok = true;

                // December is left out when periodicity is "A", and also when it is "T" without
                // VersamentoIVTrimestre; GetValueOrDefault treats null as false.
                if (mese.Mese == 12)
                {
                    if (datiannuali.PeriodicitaIva == "A")
                    {
                        ok = false;
                    }

                    if (datiannuali.PeriodicitaIva == "T")
                    {
                        bool DaAggiungere = datiannuali.VersamentoIVTrimestre.GetValueOrDefault();

                        if (!DaAggiungere)
                        {
                            ok = false;
                        }
                    }
                }

                // A negative result is written as a credit (suffix C) using bridator absolute value.
                // Otherwise ImportoDaVersare is written as a debit (suffix D). The annual record
                // never reaches these rows.
                if (ok == true && mese.Mese < 13)
                {
                    decimal? RitornoDecimal = mese.RisultatoLiquidazione;
                    if (RitornoDecimal < 0)
                    {
                        if (datiannuali.PeriodicitaIva != "T")
                        {
                            // Monthly key: month 7 with a result of -150 writes 150 under "VH07C".
                            this.AggiornaDatiModiva("VH" + mese.Mese.ToString("00") + "C", attivita, Math.Abs(Libreria.FunzioniNumeriche.ToDecimal(mese.RisultatoLiquidazione)));
                        }
                        else
                        {
                            // Integer division turns the month into a quarter number: month 3
                            // gives 1, 6 gives 2, 9 gives 3 and 12 gives 4, so month 9 writes
                            // "VH03TC". Months 4 and 5 would also give 1.
                            int n = mese.Mese / 3;
                            this.AggiornaDatiModiva("VH" + n.ToString("00") + "TC", attivita, Math.Abs(Libreria.FunzioniNumeriche.ToDecimal(mese.RisultatoLiquidazione)));
                        }
                    }
                    else
                    {
                        if (datiannuali.PeriodicitaIva != "T")
                        {
                            // When the result is zero or positive, the amount written is
                            // ImportoDaVersare, not RisultatoLiquidazione.
                            this.AggiornaDatiModiva("VH" + mese.Mese.ToString("00") + "D", attivita, Math.Abs(Libreria.FunzioniNumeriche.ToDecimal(mese.ImportoDaVersare)));
                        }
                        else
                        {
                            int n = mese.Mese / 3;
                            this.AggiornaDatiModiva("VH" + n.ToString("00") + "TD", attivita, Math.Abs(Libreria.FunzioniNumeriche.ToDecimal(mese.ImportoDaVersare)));
                        }
                    }
                }
            }

            // Appends a progress line to the calculation log before the VT totals are built.
            this.CalcoloPassaggio += "Calcolo quadro VT" + Environment.NewLine;
            ObservableCollection<Primanota> pnLiquidazioniIva = new ObservableCollection<Primanota>();

            pnLiquidazioniIva = LibreriaContabilita.MovimentiContabili.ListaPNLiquidazione(new DateTime(this.Esercizio, 1, 1), new DateTime(this.Esercizio, 12, 31));

            // First throws if ListaVociRedditi has no VT item for column 1 or 2, so both must be
            // loaded before this runs.
            Vociredditi vtRigoColonna1 = this.ListaVociRedditi.First(x => x.Riga == "VT" && x.Colonna == 1);
            Vociredditi vtRigoColonna2 = this.ListaVociRedditi.First(x => x.Riga == "VT" && x.Colonna == 2);

            // Only entries in registers "V" and "C" are considered; other ledger entries for the
            // year are ignored.
            var it = pnLiquidazioniIva.Where(x => x.RegistroIva == "V" || x.RegistroIva == "C");
            foreach (Primanota itemp in it)
            {
                int nSegno = 1;
                // Every entry's causale must be in ListaCausali, or First throws. A causale whose
                // AggiornamentoIva is "-" reverses the sign of bridator amounts.
                Causalicontabili cauIva = this.ListaCausali.First(x => x.Id == itemp.IdCausaleContabile);
                if (cauIva.AggiornamentoIva == "-")
                {
                    nSegno = -1;
                }

                bool? swImporto = null;

                // swImporto decides whether an entry's taxable amount and tax go into the VT
                // totals.
                switch (itemp.RegistroIva)
                {
                    case "C":
                        swImporto = true;
                        break;
                    case "V":
                        // Entries whose counterpart type is "G" always count. For the others, the
                        // counterpart's record decides.
                        if (itemp.TipoContropartita != "G")
                        {
                            swImporto = false;
                            GestioneAnagrafica.Model.ClientiFornitori contropartita = this.ListaClifor.FirstOrDefault(x => x.Id == itemp.Contropartita);
                            // The counterpart code must be found in ListaClifor, because bridator
                            // IdAnagrafica is read without a null check.
                            GestioneAnagrafica.Model.Anagrafica anaContropartita = GestioneAnagraficaProvider.GetAnagrafica(contropartita.IdAnagrafica);

                            // The break leaves the switch, so a TipoSoggetto "01" counterpart
                            // counts regardless of its partita IVA.
                            if (anaContropartita.TipoSoggetto == "01")
                            {
                                swImporto = true;
                                break;
                            }

                            // swImporto is already false here, so among non-"G" sales entries only
                            // TipoSoggetto "01" makes the entry count.
                            if (string.IsNullOrEmpty(contropartita.PartitaIva))
                            {
                                if (anaContropartita.TipoSoggetto != "02" && anaContropartita.TipoSoggetto != "04" && anaContropartita.TipoSoggetto != "07" && anaContropartita.TipoSoggetto != "09")
                                {
                                    swImporto = false;
                                }
                            }
                        }
                        else
                        {
                            swImporto = true;
                        }

                        break;
                }

                if (itemp.RegistroIva == "C")
                {
                    swImporto = false;
                }

                if (swImporto == true)
                {
                    // Sum over nullable decimals skips nulls and returns 0 for an empty list, so
                    // the following Value read does not fail.
                    decimal? deTemporaneoSomma = itemp.ListaIva.Sum(x => x.Imponibile);

                    // A reversing causale turns, for example, an imponibile of 1000 into -1000, so
                    // credit notes reduce the VT totals.
                    decimal deTotaleTmp1 = deTemporaneoSomma.Value * nSegno;

                    deTemporaneoSomma = itemp.ListaIva.Sum(x => x.Imposta);

                    decimal deTotaleTmp2 = deTemporaneoSomma.Value * nSegno;

                    // Both VT columns are passed the same imponibile/imposta pair for every
                    // counted entry.
                    this.AggiornaDatiVoce(attivita, vtRigoColonna1, deTotaleTmp1, deTotaleTmp2);

                    this.AggiornaDatiVoce(attivita, vtRigoColonna2, deTotaleTmp1, deTotaleTmp2);
                }
            }

            // Receipt totals are added once to each VT column on top of the ledger entries. An
            // empty ListaCorrispettivi adds zeros.
            decimal? deTemporaneo = this.ListaCorrispettivi.Sum(x => x.ImponibileCorrispettivi);
            decimal deTotaleVt1 = deTemporaneo.Value;

            deTemporaneo = this.ListaCorrispettivi.Sum(x => x.ImpostaCorrispettivi);
            decimal deTotaleVt2 = deTemporaneo.Value;

            this.AggiornaDatiVoce(attivita, vtRigoColonna1, deTotaleVt1, deTotaleVt2);

            this.AggiornaDatiVoce(attivita, vtRigoColonna2, deTotaleVt1, deTotaleVt2);

            // VL20 and VL22 receive the months 1–9 credits after any month-13 reset.
            this.AggiornaDatiModiva("VL20", attivita, CreditoIva);

            this.AggiornaDatiModiva("VL22", attivita, CreditoInCompensazione);

            this.AggiornaDatiModiva("VL28", attivita, CreditiImposta);

            this.AggiornaDatiModiva("VL34", attivita, CreditiImposta12);

            if (this.swIvaAccontoVH == true)
            {
                this.AggiornaDatiModiva("VH13", attivita, VersatoAcconto);
            }

            this.AggiornaDatiModiva("VL29", attivita, VersatoRate);

            // Before 2017 each quarter's interest has bridator own row. From 2017 the three quarters go
            // into INT1 as one sum. That sum is null if any quarter's interest is null, because
            // nullable addition propagates null.
            if (this.Esercizio < 2017)
            {
                // Example with quarter interests 10, null and 5: before 2017, INT1=10, INT2=null
                // and INT3=5; from 2017, INT1 is null.
                this.AggiornaDatiModiva("INT1", attivita, InteressiIvaTrimIntermedio);
                this.AggiornaDatiModiva("INT2", attivita, InteressiIvaTrimIntermedio1);
                this.AggiornaDatiModiva("INT3", attivita, InteressiIvaTrimIntermedio2);
            }
            else
            {
                this.AggiornaDatiModiva("INT1", attivita, InteressiIvaTrimIntermedio + InteressiIvaTrimIntermedio1 + InteressiIvaTrimIntermedio2);
            }

            // Payments plus quarterly interest. With 0 paid and zero interest the total is 0. A
            // null quarter interest makes the total null, which is not equal to 0, so
            // swNoVersamenti becomes false.
            CreditoInPassivoRichiestoNext = VersatoRate + InteressiIvaTrimIntermedio + InteressiIvaTrimIntermedio1 + InteressiIvaTrimIntermedio2;

            // swNoVersamenti is true only when this total is exactly zero.
            if (CreditoInPassivoRichiestoNext == 0)
            {
                this.swNoVersamenti = true;
            }
            else
            {
                this.swNoVersamenti = false;
            }
        }
    }
}
