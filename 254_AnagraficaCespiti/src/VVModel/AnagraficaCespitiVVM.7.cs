/*
 * Builds the fixed-asset register report for AnnoRegistro and opens it in a report viewer. Each
 * asset in ListaCespiti is filtered by category, status, sale state and dates. For each asset that
 * passes, it gets one purchase row, an optional prior-year row and one row for each relevant
 * movement of the year. Totals come from CalcoloTotali, which leaves its result in the shared
 * TotaliCespiti field, so the order of those calls decides which year each row shows. When
 * TipoStampaRegistro is "D", printing also saves swRegistro on some of the year's movements
 * through provider and then leaves the print page.
 */
using AnagraficaCespiti.DataAccess;
using AnagraficaCespiti.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using Main;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using Controlli;
using Libreria;

namespace AnagraficaCespiti.VVModel
{
    public partial class AnagraficaCespitiVVM : System.ComponentModel.INotifyPropertyChanged
    {
        #region STAMPE

        #region Stampa Registro

        /// <summary>
        /// Needs ListaCespiti, ListaCespitiVoci, ListaClientiFornitori, AnnoRegistro and the print
        /// options to be loaded first. Rows collect in ListaS, which is sorted twice, grouped and
        /// passed to the report together with the company header parameters.
        /// </summary>
        internal void StampaRegistro()
        {
            System.Collections.ObjectModel.ObservableCollection<AnagraficaCespiti.Model.StampaLibro> ListaS = new System.Collections.ObjectModel.ObservableCollection<AnagraficaCespiti.Model.StampaLibro>();
            AnagraficaCespiti.Model.StampaLibro StampaLibro = new AnagraficaCespiti.Model.StampaLibro();

            DateTime iniziosolare = new DateTime(); DateTime finesolare = new DateTime();
            // Fills iniziosolare and finesolare by ref for AnnoRegistro. Those two dates are the
            // window used below to decide which sale, loss, minus and plus movements belong to
            // this register.
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(AnnoRegistro, ref iniziosolare, ref finesolare, true);
            int AnnoPrimoMovimento = 0;
            bool StampaAnnoAcquisto = true;
            // StampaAnnoAcquisto works as a per-asset gate: each check below can only turn it off,
            // and no rows are produced for the asset unless it is still true after all of them.
            foreach (AnagraficaCespiti.Model.Cespitianagrafica cespite in ListaCespiti)
            {
                // It must be reset for every asset, because a false left over from the previous
                // asset would hide this one.
                StampaAnnoAcquisto = true;
                // First throws if no category matches, so every asset's IdVoce must exist in
                // ListaCespitiVoci. The matched category supplies the Voce code and description on
                // every row of the asset.
                var ListaAcquisti = ListaCespitiVoci.First(x => x.Id == cespite.IdVoce);
                // A null or zero IdVoceRegistro means no category filter. Otherwise only assets of
                // that category are printed.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(IdVoceRegistro) &&
                    cespite.IdVoce != IdVoceRegistro)
                    StampaAnnoAcquisto = false;
                if (cespite.swBeneNonUtilizzato.GetValueOrDefault()) StampaAnnoAcquisto = false;
                if (cespite.BeneMinore516 == "S") StampaAnnoAcquisto = false;

                bool swMovimentiVenditaPerdita = false;
                Cespitimovimenti cespitimovimentiVenditaPerdita;
                // Only the first PE or VE movement in list order is used. The asset counts as sold
                // or lost for the whole report, which sets BeneVenduto to "S" on all of its rows.
                cespitimovimentiVenditaPerdita = cespite.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "PE" || x.TipoMovimento == "VE");
                if (cespitimovimentiVenditaPerdita != null)
                {
                    swMovimentiVenditaPerdita = true;
                    // A sale or loss dated before the start of the period means the asset left
                    // before this register year, so it is excluded.
                    if (cespitimovimentiVenditaPerdita.DataMovimento < iniziosolare) StampaAnnoAcquisto = false;
                }

                // Totals up to 31 December of the register year. They are used here only for the
                // Vendite filter and are recomputed below once the first-movement year is known.
                CalcoloTotali(new DateTime(AnnoRegistro, 12, 31), new DateTime(AnnoRegistro, 12, 31), cespite);
                cespite.TotaliCespite = TotaliCespiti;
                // "V" keeps only assets with non-zero Vendite and "E" keeps only those with zero.
                // Any other value applies no sale filter.
                if (BeniVendutiStampa == "V" && TotaliCespiti.Vendite == 0) StampaAnnoAcquisto = false;
                if (BeniVendutiStampa == "E" && TotaliCespiti.Vendite != 0) StampaAnnoAcquisto = false;

                Cespitimovimenti cespitimovimenti = new Cespitimovimenti();
                Cespitimovimenti cespitimovimentin1 = new Cespitimovimenti();

                // A DataAcquisto of DateTime.MinValue from CalcoloTotali means no purchase date
                // was found. The asset is skipped and the movement search below is not run.
                if (cespite.TotaliCespite.DataAcquisto == DateTime.MinValue)
                {
                    StampaAnnoAcquisto = false;
                }
                else
                {
                    AnnoPrimoMovimento = cespite.TotaliCespite.DataAcquisto.Year;

                    // Scans back from AnnoRegistro to the purchase year and stops at the most
                    // recent year that has a depreciation, loss or sale movement (FO, FA, PE or
                    // VE). That year becomes AnnoPrimoMovimento, and bridator ND movement, if any,
                    // feeds the "NON DED." row. If no year has one, AnnoPrimoMovimento stays the
                    // purchase year and cespitimovimentin1 stays an empty movement, so the "NON
                    // DED." row is skipped.
                    for (int AnnoMovimento = AnnoRegistro; AnnoMovimento >= AnnoPrimoMovimento; AnnoMovimento--)
                    {
                        cespitimovimenti = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "FO" || x.TipoMovimento == "FA" || x.TipoMovimento == "PE" || x.TipoMovimento == "VE") && x.DataMovimento.Year == AnnoMovimento);
                        if (cespitimovimenti != null)
                        {
                            cespitimovimentin1 = cespite.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "ND" && x.DataMovimento.Year == AnnoMovimento);
                            if (cespitimovimentin1 == null) cespitimovimentin1 = new Cespitimovimenti();
                            AnnoPrimoMovimento = AnnoMovimento;
                            break;
                        }
                    }

                    // The order of these three calls matters. CalcoloTotali leaves bridator result in
                    // the shared TotaliCespiti. The first result is stored in
                    // cespite.TotaliCespite as the current-year totals. The second call is never
                    // stored, so TotaliCespiti then holds the totals to the end of the prior year,
                    // and the "ANNO P." row below reads them. If this call is moved or another
                    // CalcoloTotali call is added in between, that row shows the wrong year.
                    CalcoloTotali(new DateTime(AnnoPrimoMovimento, 12, 31), new DateTime(AnnoRegistro, 12, 31), cespite);
                    cespite.TotaliCespite = TotaliCespiti;
                    CalcoloTotali(new DateTime(AnnoPrimoMovimento - 1, 12, 31), new DateTime(AnnoRegistro - 1, 12, 31), cespite);
                }

                // The first FO or FA movement dated in the register year. When present, it
                // produces the "ANNO C." row and, in "D" mode, it triggers the saving of
                // swRegistro.
                Cespitimovimenti Cespitimovimentivendita = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "FO" || x.TipoMovimento == "FA") && x.DataMovimento.Year == AnnoRegistro);
                // Assets bought after the end of the period, or with no purchase date, cannot
                // appear in this year's register.
                if (cespite.TotaliCespite.DataAcquisto > finesolare || cespite.TotaliCespite.DataAcquisto == DateTime.MinValue) StampaAnnoAcquisto = false;
                // An asset with negative net value whose last depreciation year is set but is not
                // the register year is hidden, unless the CespitiswBeniAmmortizzati option is
                // true.
                if (cespite.TotaliCespite.ValoreNetto < 0 && DgContabilita.CespitiswBeniAmmortizzati != true && cespite.TotaliCespite.AnnoUltimoAmmortamento != AnnoRegistro && cespite.TotaliCespite.AnnoUltimoAmmortamento != 0) StampaAnnoAcquisto = false;
                // With swSoloAcquistiAnno on, only assets bought in the register year are listed.
                if (swSoloAcquistiAnno)
                    if (cespite.TotaliCespite.DataAcquisto.Year != AnnoRegistro) StampaAnnoAcquisto = false;

                if (StampaAnnoAcquisto)
                {
                    // The first AC movement supplies the document date and number on every row of
                    // this asset, including the sale, minus and plus rows, which otherwise take
                    // their dates from their own movements.
                    Cespitimovimenti Cespitimovimentiacquisto = cespite.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "AC");
                    // The supplier is looked up by the purchase movement's IdClifor. If none is
                    // found, the supplier code and name stay unset on all rows.
                    ClientiFornitori ClienteFornitore = ListaClientiFornitori.FirstOrDefault(x => x.Id == Cespitimovimentiacquisto.IdClifor);

                    StampaLibro = new AnagraficaCespiti.Model.StampaLibro();
                    StampaLibro.Voce = ListaAcquisti.Codice;
                    StampaLibro.DescrizioneVoce = ListaAcquisti.Descrizione;
                    StampaLibro.AnnoAcquisto = cespite.TotaliCespite.DataAcquisto.Year;
                    StampaLibro.Codice = cespite.CodiceCespite;
                    StampaLibro.Descrizione = cespite.Descrizione;
                    StampaLibro.DataMovimento = cespite.TotaliCespite.DataAcquisto;
                    StampaLibro.TipoMovimento = "ACQ";
                    if (ClienteFornitore != null)
                    {
                        StampaLibro.CodiceFornitore = ClienteFornitore.Codice;
                        StampaLibro.RagionprineVaneFornitore = ClienteFornitore.RagionprineVane;
                    }

                    StampaLibro.Acquisto = cespite.TotaliCespite.Acquisto;
                    StampaLibro.AnnoMovimento = cespite.TotaliCespite.DataInizioUtilizzo.Year;
                    StampaLibro.DataDocumento = Cespitimovimentiacquisto.DataMovimento;
                    StampaLibro.NumeroDocumento = Cespitimovimentiacquisto.NumeroDocumento;
                    StampaLibro.Acquisto = Cespitimovimentiacquisto.ValoreMovimento;
                    // The total accumulated depreciation is shown on the purchase row only when
                    // the asset has no gain, no loss and no sale or loss movement. Otherwise the
                    // figure is left at bridator default.
                    if (cespite.TotaliCespite.Minusvalenze == 0 && cespite.TotaliCespite.Plusvalenze == 0 && cespitimovimentiVenditaPerdita == null)
                        StampaLibro.FondoAmmortamento = cespite.TotaliCespite.FondoOrdinario + cespite.TotaliCespite.FondoAnticipato + cespite.TotaliCespite.NonDeducibile;
                    StampaLibro.BeneVenduto = "N";
                    if (swMovimentiVenditaPerdita)
                        StampaLibro.BeneVenduto = "S";
                    ListaS.Add(StampaLibro);

                    // The "ANNO P." row carries the balances brought forward. It is added only for
                    // assets bought before the register year, and it is dated 31 December of the
                    // prior year.
                    if (cespite.TotaliCespite.DataAcquisto.Year != AnnoRegistro)
                    {
                        StampaLibro = new AnagraficaCespiti.Model.StampaLibro();
                        StampaLibro.Voce = ListaAcquisti.Codice;
                        StampaLibro.DescrizioneVoce = ListaAcquisti.Descrizione;
                        StampaLibro.AnnoAcquisto = cespite.TotaliCespite.DataAcquisto.Year;
                        StampaLibro.Codice = cespite.CodiceCespite;
                        StampaLibro.Descrizione = cespite.Descrizione;
                        if (ClienteFornitore != null)
                        {
                            StampaLibro.CodiceFornitore = ClienteFornitore.Codice;
                            StampaLibro.RagionprineVaneFornitore = ClienteFornitore.RagionprineVane;
                        }
                        StampaLibro.DataDocumento = Cespitimovimentiacquisto.DataMovimento;
                        StampaLibro.NumeroDocumento = Cespitimovimentiacquisto.NumeroDocumento;
                        StampaLibro.DataMovimento = new DateTime(AnnoRegistro - 1, 12, 31);
                        StampaLibro.TipoMovimento = "ANNO P.";
                        // This branch shows the totals stored in cespite.TotaliCespite (up to
                        // AnnoPrimoMovimento) for a fully depreciated asset whose last
                        // depreciation came before the register year and whose first-movement year
                        // differs from annoregistro. Otherwise it shows the prior-year totals left
                        // in TotaliCespiti by the third CalcoloTotali call.
                        if (cespite.TotaliCespite.ValoreNetto == 0 && cespite.TotaliCespite.AnnoUltimoAmmortamento < AnnoRegistro && AnnoPrimoMovimento != annoregistro)
                        {
                            StampaLibro.SpeseIncrementative = cespite.TotaliCespite.SpeseIncrementative;
                            StampaLibro.NoteCredito = cespite.TotaliCespite.NoteCredito;
                            StampaLibro.NonDeducibile = cespite.TotaliCespite.NonDeducibile;
                            StampaLibro.Rivalutazioni = cespite.TotaliCespite.Rivalutazioni;
                            StampaLibro.Svalutazioni = cespite.TotaliCespite.Svalutazioni;
                            StampaLibro.PlusvalenzeReinvestite = cespite.TotaliCespite.PlusvalenzeReinvestite;
                            StampaLibro.FondoOrdinario = cespite.TotaliCespite.FondoOrdinario;
                            StampaLibro.FondoAnticipato = cespite.TotaliCespite.FondoAnticipato;
                        }
                        else
                        {
                            StampaLibro.SpeseIncrementative = TotaliCespiti.SpeseIncrementative;
                            StampaLibro.NoteCredito = TotaliCespiti.NoteCredito;
                            StampaLibro.NonDeducibile = TotaliCespiti.NonDeducibile;
                            StampaLibro.Rivalutazioni = TotaliCespiti.Rivalutazioni;
                            StampaLibro.Svalutazioni = TotaliCespiti.Svalutazioni;
                            StampaLibro.PlusvalenzeReinvestite = TotaliCespiti.PlusvalenzeReinvestite;
                            StampaLibro.FondoOrdinario = TotaliCespiti.FondoOrdinario;
                            StampaLibro.FondoAnticipato = TotaliCespiti.FondoAnticipato;
                        }
                        StampaLibro.BeneVenduto = "N";
                        if (swMovimentiVenditaPerdita)
                            StampaLibro.BeneVenduto = "S";
                        ListaS.Add(StampaLibro);
                    }
                    // One row for each movement dated in the register year. The switch maps RI,
                    // SV, PR, SI and NC to their labels and puts the value in the matching column.
                    // Other movement types get no label from it.
                    foreach (Cespitimovimenti Cespitimovimenti in cespite.ListaMovimenti.Where(x => x.DataMovimento.Year == AnnoRegistro))
                    {
                        StampaLibro = new AnagraficaCespiti.Model.StampaLibro();
                        StampaLibro.Voce = ListaAcquisti.Codice;
                        StampaLibro.DescrizioneVoce = ListaAcquisti.Descrizione;
                        StampaLibro.AnnoAcquisto = cespite.TotaliCespite.DataAcquisto.Year;
                        StampaLibro.Codice = cespite.CodiceCespite;
                        StampaLibro.Descrizione = cespite.Descrizione;
                        if (ClienteFornitore != null)
                        {
                            StampaLibro.CodiceFornitore = ClienteFornitore.Codice;
                            StampaLibro.RagionprineVaneFornitore = ClienteFornitore.RagionprineVane;
                        }
                        StampaLibro.DataDocumento = Cespitimovimentiacquisto.DataMovimento;
                        StampaLibro.NumeroDocumento = Cespitimovimentiacquisto.NumeroDocumento;
                        StampaLibro.DataMovimento = Cespitimovimenti.DataMovimento;
                        switch (Cespitimovimenti.TipoMovimento)
                        {
                            case "RI":
                                StampaLibro.TipoMovimento = "RIVAL.";
                                StampaLibro.Rivalutazioni = Cespitimovimenti.ValoreMovimento;
                                break;
                            case "SV":
                                StampaLibro.TipoMovimento = "SVAL.";
                                StampaLibro.Svalutazioni = Cespitimovimenti.ValoreMovimento;
                                break;
                            case "PR":
                                StampaLibro.TipoMovimento = "PL.REI.";
                                StampaLibro.PlusvalenzeReinvestite = Cespitimovimenti.ValoreMovimento;
                                break;
                            case "SI":
                                StampaLibro.TipoMovimento = "SPESE";
                                StampaLibro.SpeseIncrementative = Cespitimovimenti.ValoreMovimento;
                                break;
                            case "NC":
                                StampaLibro.TipoMovimento = "N.C.";
                                StampaLibro.NoteCredito = Cespitimovimenti.ValoreMovimento;
                                break;
                        }
                        StampaLibro.BeneVenduto = "N";
                        if (swMovimentiVenditaPerdita)
                            StampaLibro.BeneVenduto = "S";
                        // Only rows with a label set by one of the five cases are kept. Movement
                        // types outside the switch, such as AC, FO, FA or ND, are therefore not
                        // duplicated here; they are printed by their own blocks.
                        if (!string.IsNullOrEmpty(StampaLibro.TipoMovimento))
                            ListaS.Add(StampaLibro);
                    }
                    // The sale or loss row is printed only if that movement falls inside the
                    // period. A PE movement fills Perdita, and any other type (so VE) fills Utile.
                    if (cespitimovimentiVenditaPerdita != null && cespitimovimentiVenditaPerdita.DataMovimento >= iniziosolare && cespitimovimentiVenditaPerdita.DataMovimento <= finesolare)
                    {
                        StampaLibro = new AnagraficaCespiti.Model.StampaLibro();
                        StampaLibro.Voce = ListaAcquisti.Codice;
                        StampaLibro.DescrizioneVoce = ListaAcquisti.Descrizione;
                        StampaLibro.AnnoAcquisto = cespite.TotaliCespite.DataAcquisto.Year;
                        StampaLibro.Codice = cespite.CodiceCespite;
                        StampaLibro.Descrizione = cespite.Descrizione;
                        if (ClienteFornitore != null)
                        {
                            StampaLibro.CodiceFornitore = ClienteFornitore.Codice;
                            StampaLibro.RagionprineVaneFornitore = ClienteFornitore.RagionprineVane;
                        }
                        StampaLibro.DataDocumento = cespitimovimentiVenditaPerdita.DataMovimento;
                        StampaLibro.NumeroDocumento = Cespitimovimentiacquisto.NumeroDocumento;
                        StampaLibro.DataMovimento = cespitimovimentiVenditaPerdita.DataMovimento;
                        if (cespitimovimentiVenditaPerdita.TipoMovimento == "PE")
                        {
                            StampaLibro.TipoMovimento = "PERDITA";
                            StampaLibro.Perdita = cespitimovimentiVenditaPerdita.ValoreMovimento;
                        }
                        else
                        {
                            StampaLibro.TipoMovimento = "VENDITA";
                            StampaLibro.Utile = cespitimovimentiVenditaPerdita.ValoreMovimento;
                        }
                        StampaLibro.BeneVenduto = "N";
                        if (swMovimentiVenditaPerdita)
                            StampaLibro.BeneVenduto = "S";
                        ListaS.Add(StampaLibro);
                    }
                    // Only the first MV or PV movement is used, and only if dated in the period.
                    // MV is printed as "MINUS." with a negative sign, and PV as "PLUSV.".
                    Cespitimovimenti CespiteMovimenti = cespite.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "MV" || x.TipoMovimento == "PV");
                    if (CespiteMovimenti != null && CespiteMovimenti.DataMovimento >= iniziosolare && CespiteMovimenti.DataMovimento <= finesolare)
                    {
                        int Segno = 1;
                        StampaLibro = new AnagraficaCespiti.Model.StampaLibro();
                        StampaLibro.Voce = ListaAcquisti.Codice;
                        StampaLibro.DescrizioneVoce = ListaAcquisti.Descrizione;
                        StampaLibro.AnnoAcquisto = cespite.TotaliCespite.DataAcquisto.Year;
                        StampaLibro.Codice = cespite.CodiceCespite;
                        StampaLibro.Descrizione = cespite.Descrizione;
                        if (ClienteFornitore != null)
                        {
                            StampaLibro.CodiceFornitore = ClienteFornitore.Codice;
                            StampaLibro.RagionprineVaneFornitore = ClienteFornitore.RagionprineVane;
                        }
                        StampaLibro.DataDocumento = CespiteMovimenti.DataMovimento;
                        StampaLibro.NumeroDocumento = Cespitimovimentiacquisto.NumeroDocumento;
                        StampaLibro.DataMovimento = CespiteMovimenti.DataMovimento;
                        if (CespiteMovimenti.TipoMovimento == "MV")
                        {
                            StampaLibro.TipoMovimento = "MINUS.";
                            Segno = -1;
                        }
                        else
                            StampaLibro.TipoMovimento = "PLUSV.";
                        StampaLibro.FondoAmmortamento = CespiteMovimenti.ValoreMovimento * Segno;
                        // The split uses FO and FA depreciation and ND amounts from years before
                        // the register year. Perc is the deductible share in percent, rounded to 2
                        // places; if both sums are zero, Perc stays 0.
                        decimal TFondoOrdinario = cespite.ListaMovimenti.Where(x => (x.TipoMovimento == "FO" || x.TipoMovimento == "FA") && x.DataMovimento.Year < AnnoRegistro).Sum(v => v.ValoreMovimento);
                        decimal TNonDeducibile = cespite.ListaMovimenti.Where(x => x.TipoMovimento == "ND" && x.DataMovimento.Year < AnnoRegistro).Sum(v => v.ValoreMovimento);
                        decimal Perc = 0;
                        if (TFondoOrdinario + TNonDeducibile != 0) Perc = Libreria.FunzioniNumeriche.Arrotonda((TFondoOrdinario * 100) / (TFondoOrdinario + TNonDeducibile), 2);

                        // Example: FO+FA = 800, ND = 200, so Perc = 80. For an MV of 500,
                        // NonDeducibile = 500 - 400 = 100, and FondoAmmortamento = -500 - 100 =
                        // -600. For a PV of 500 it would be 500 - 100 = 400.
                        StampaLibro.NonDeducibile = CespiteMovimenti.ValoreMovimento - Libreria.FunzioniNumeriche.Arrotonda((CespiteMovimenti.ValoreMovimento * Perc) / 100, 2);
                        // Math.Abs with Segno forces the sign from the movement type, whatever the
                        // sign of the stored value. The non-deductible part is then taken out of
                        // the fund column.
                        StampaLibro.FondoAmmortamento = (Math.Abs(StampaLibro.FondoAmmortamento) * Segno) - StampaLibro.NonDeducibile;

                        StampaLibro.BeneVenduto = "N";
                        if (swMovimentiVenditaPerdita)
                            StampaLibro.BeneVenduto = "S";
                        ListaS.Add(StampaLibro);
                    }
                    // cespitimovimentin1 is the ND movement found in the first-movement year by
                    // the backward scan. The "NON DED." row appears only when its value is
                    // non-zero.
                    if (cespitimovimentin1 != null && cespitimovimentin1.ValoreMovimento != 0)
                    {
                        StampaLibro = new AnagraficaCespiti.Model.StampaLibro();
                        StampaLibro.Voce = ListaAcquisti.Codice;
                        StampaLibro.DescrizioneVoce = ListaAcquisti.Descrizione;
                        StampaLibro.AnnoAcquisto = cespite.TotaliCespite.DataAcquisto.Year;
                        StampaLibro.Codice = cespite.CodiceCespite;
                        StampaLibro.Descrizione = cespite.Descrizione;
                        if (ClienteFornitore != null)
                        {
                            StampaLibro.CodiceFornitore = ClienteFornitore.Codice;
                            StampaLibro.RagionprineVaneFornitore = ClienteFornitore.RagionprineVane;
                        }
                        StampaLibro.DataDocumento = cespitimovimentin1.DataMovimento;
                        StampaLibro.NumeroDocumento = Cespitimovimentiacquisto.NumeroDocumento;
                        StampaLibro.DataMovimento = cespitimovimentin1.DataMovimento;
                        StampaLibro.TipoMovimento = "NON DED.";
                        StampaLibro.NonDeducibile = cespitimovimentin1.ValoreMovimento;
                        // In "D" mode this saves swRegistro = true on the ND movement through
                        // provider. It happens only when an FO or FA movement exists in the
                        // register year, so printing changes stored data.
                        if (TipoStampaRegistro == "D" && Cespitimovimentivendita != null)
                            if (Cespitimovimentivendita.DataMovimento.Year == AnnoRegistro)
                            {
                                cespitimovimentin1.swRegistro = true;
                                provider.AggiornaCespiteMovimento(cespitimovimentin1);
                            }
                        StampaLibro.BeneVenduto = "N";
                        if (swMovimentiVenditaPerdita)
                            StampaLibro.BeneVenduto = "S";
                        ListaS.Add(StampaLibro);
                    }
                    // The "ANNO C." row shows the depreciation of the register year: an FO
                    // movement fills the ordinary rate and fund, and an FA movement fills the
                    // accelerated ones. It also carries the net value of the current-year totals.
                    if (Cespitimovimentivendita != null)
                    {
                        StampaLibro = new AnagraficaCespiti.Model.StampaLibro();
                        StampaLibro.Voce = ListaAcquisti.Codice;
                        StampaLibro.DescrizioneVoce = ListaAcquisti.Descrizione;
                        StampaLibro.AnnoAcquisto = cespite.TotaliCespite.DataAcquisto.Year;
                        StampaLibro.Codice = cespite.CodiceCespite;
                        StampaLibro.Descrizione = cespite.Descrizione;
                        if (ClienteFornitore != null)
                        {
                            StampaLibro.CodiceFornitore = ClienteFornitore.Codice;
                            StampaLibro.RagionprineVaneFornitore = ClienteFornitore.RagionprineVane;
                        }
                        StampaLibro.DataDocumento = Cespitimovimentivendita.DataMovimento;
                        StampaLibro.NumeroDocumento = Cespitimovimentiacquisto.NumeroDocumento;
                        StampaLibro.DataMovimento = Cespitimovimentivendita.DataMovimento;
                        StampaLibro.TipoMovimento = "ANNO C.";
                        if (Cespitimovimentivendita.TipoMovimento == "FO")
                        {
                            // The rate is formatted with two decimals, for example 12.5 becomes
                            // "12.50". A non-zero AnniFitto replaces it with "Anni " followed by
                            // the whole number of years, for example "Anni 6".
                            StampaLibro.AliquotaOrdinaria = Libreria.FunzioniNumeriche.ToDecimal(Cespitimovimentivendita.Aliquota).ToString("##0.00");
                            StampaLibro.FondoOrdinario = Cespitimovimentivendita.ValoreMovimento;
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cespite.AnniFitto))
                                StampaLibro.AliquotaOrdinaria = "Anni " + Libreria.FunzioniNumeriche.ToDecimal(cespite.AnniFitto).ToString("##0");
                        }
                        else
                        {
                            StampaLibro.AliquotaAnticipata = Cespitimovimentivendita.Aliquota;
                            StampaLibro.FondoAnticipato = Cespitimovimentivendita.ValoreMovimento;
                        }
                        StampaLibro.ValoreNetto = cespite.TotaliCespite.ValoreNetto;
                        // In "D" mode the FO or FA movement itself is marked swRegistro and saved,
                        // in the same way as the ND movement above.
                        if (TipoStampaRegistro == "D")
                            if (Cespitimovimentivendita.DataMovimento.Year == AnnoRegistro)
                            {
                                Cespitimovimentivendita.swRegistro = true;
                                provider.AggiornaCespiteMovimento(Cespitimovimentivendita);
                            }
                        StampaLibro.BeneVenduto = "N";
                        if (swMovimentiVenditaPerdita)
                            StampaLibro.BeneVenduto = "S";
                        ListaS.Add(StampaLibro);
                    }
                }
            }



            // This first sort puts rows of the same Voce and purchase year next to each other. The
            // IdGruppo numbering below depends on that order.
            ListaS = new System.Collections.ObjectModel.ObservableCollection<AnagraficaCespiti.Model.StampaLibro>(ListaS.OrderBy(x => x.Voce).ThenBy(a => a.AnnoAcquisto).ThenBy(c => c.Codice).ThenBy(d => d.DataMovimento).ThenBy(t => t.TipoMovimento));

            string VoceStampa = string.Empty;
            int INNO = 0, IdGruppo = 0;
            foreach (var item in ListaS)
            {
                // A new group starts each time Voce or purchase year changes. For example, rows
                // (A, 2019), (A, 2019), (A, 2020), (B, 2020) get groups 1, 1, 2, 3.
                if (item.Voce != VoceStampa || item.AnnoAcquisto != INNO)
                {
                    IdGruppo = IdGruppo + 1;
                    VoceStampa = item.Voce;
                    INNO = item.AnnoAcquisto;
                }
                item.IdGruppo = IdGruppo;
            }

            // The company's address data fills the report header parameters below, together with
            // the name taken from AziendaCorrente.
            GestioneAnagrafica.Model.AnagraficaStampe AnagraficaAzienda = (GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica));

            List<Main.ParametriReport> PR = new List<Main.ParametriReport>();
            Main.ParametriReport ParamR = new Main.ParametriReport();

            ParamR.Nome = "RagionprineVaneAzienda";
            ParamR.Valore = AziendaCorrente.RagionprineVane;
            PR.Add(ParamR);
            ParamR = new Main.ParametriReport();
            ParamR.Nome = "IndirizzoAzienda";
            ParamR.Valore = AnagraficaAzienda.Indirizzo;
            PR.Add(ParamR);
            ParamR = new Main.ParametriReport();
            ParamR.Nome = "LocalitaAzienda";
            ParamR.Valore = AnagraficaAzienda.Localita;
            PR.Add(ParamR);
            ParamR = new Main.ParametriReport();
            ParamR.Nome = "PartitaIvaAzienda";
            ParamR.Valore = "Partita IVA " + AnagraficaAzienda.PartitaIva;
            PR.Add(ParamR);
            ParamR = new ParametriReport();
            ParamR.Nome = "AnnoRegistro";
            // The "0000" format pads the year to four digits.
            ParamR.Valore = AnnoRegistro.ToString("0000");
            PR.Add(ParamR);

            // The purchase year is cleared only after IdGruppo has been assigned, so the groups
            // stay split by year while the report no longer shows that year.
            if (swSenzaSuddivisioneAnno)
            {
                foreach (var item in ListaS)
                {
                    item.AnnoAcquisto = 0;
                }
            }

            // Sorting by IdGruppo first keeps the group order built above, even when AnnoAcquisto
            // has been zeroed.
            ListaS = new System.Collections.ObjectModel.ObservableCollection<AnagraficaCespiti.Model.StampaLibro>(ListaS.OrderBy(i=>i.IdGruppo).ThenBy(x => x.Voce).ThenBy(a => a.AnnoAcquisto).ThenBy(c => c.Codice).ThenBy(d => d.DataMovimento).ThenBy(t => t.TipoMovimento));

            Main.ElsatixRepo Elsatix;
            // SaltoPaginaVoceRegistro picks the report layout file. The same rows and parameters
            // are passed to either layout.
            if (SaltoPaginaVoceRegistro) Elsatix = new Main.ElsatixRepo("AnagraficaCespiti", ListaS, "AnagraficaCespitiLibroSaldoPagina.rdlc", PR);
            else
                Elsatix = new Main.ElsatixRepo("AnagraficaCespiti", ListaS, "AnagraficaCespitiLibro.rdlc", PR);
            Elsatix.Show();
            // In "D" mode the print page is closed after the report is shown, once the movements
            // above have been marked and saved.
            if (TipoStampaRegistro == "D") EsciPageGestioneStampa();
        }
        #endregion

        #endregion
    }
}
