/*
 * Applies bulk price updates to the articles in ListaArticoliModificaPrezzo and prints them.
 * PercentualePrezzi takes one of two paths. When InfoGlobali.ModuloUtente is 3 and module 6 is
 * active, it prices each selected department from a stock cost raised by a percentage. Otherwise
 * it recomputes each article's sale price from its purchase price or its current sale price. In
 * both paths a dialog first edits the Prezzi* properties and IdArticoloModificaPrezzi, and a false
 * dialog result aborts. StampaPrezzi sends the same list to the Articoli.rdlc report.
 */
using Articoli.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using Libreria;
using Main;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using Reparti = Articoli.Model.Reparti;

namespace Articoli.VVModel
{
    public partial class ArticoliVVM : INotifyPropertyChanged
    {
        internal void PercentualePrezzi()
        {// Percentuale di aumento dei prezzi.
            // Percentages are entered as whole numbers, so the increment is divided by 100: 20
            // means 20%.
            int pdiv = 100;

            if (InfoGlobali.ModuloUtente == 3 && Libreria.Varie.controlloattivazionemodulo(6))
            {
                // Defaults shown in the dialog: no percentage, rounding to the warehouse's price
                // decimals, type "CM", no deposit, the year after the last closing, and all
                // articles.
                PrezziPercentuale = 0;
                PrezziArrotondamento = (int)DGMagazzino.CifreDecimaliPrezzo;
                PrezziTipoIncremento = "CM";
                IdDepositoRicarica = null;
                EsercizioRicarica = (int)DGMagazzino.AnnoUltimaChiusura + 1;
                IdArticoloModificaPrezzi = null;

                ListaReparti = provider.CaricaReparti();
                LRepartiGestioneCombo = new ObservableRepartiList();
                // Only departments whose production type is neither Ristorante nor Rosticceria are
                // offered, as clones in LRepartiGestioneCombo whose IsSelected the dialog sets.
                foreach (Reparti item in ListaReparti.Where(x => x.TipoProduzione != Main.TipoProd.Ristorante && x.TipoProduzione != Main.TipoProd.Rosticceria))
                    LRepartiGestioneCombo.Add(item.Clone() as Reparti);

                WPFArticoliModificaPrezziHotel UCAPhotel = new WPFArticoliModificaPrezziHotel(this);
                UCAPhotel.ShowDialog();
                // Only an explicit false result stops; a null DialogResult carries on.
                if (UCAPhotel.DialogResult.HasValue && !UCAPhotel.DialogResult.Value)
                    return;

                // A deposit and at least one ticked department are required; without either, no
                // price is changed.
                if (FunzioniNumeriche.IsNullOrZero(IdDepositoRicarica))
                {
                    System.Windows.MessageBox.Show("Attenzione bisogna selezionare un deposito", InfoGlobali.TitoloMessaggio);
                    return;
                }

                if (LRepartiGestioneCombo.Where(z => z.IsSelected).Count() == 0)
                {
                    System.Windows.MessageBox.Show("Attenzione bisogna selezionare almeno un reparto", InfoGlobali.TitoloMessaggio);
                    return;
                }
                ListaStrutture = provider.CaricaStruttureRicettive();
                // StrutturaCorrente is the structure of the current company; it must be found,
                // because its Id is used below for every article that has a cost.
                StrutturaCorrente = ListaStrutture.FirstOrDefault(x => x.IdAzienda == AziendaCorrente.Id);

                foreach (Articoli.Model.ArticoliStampa item in ListaArticoliModificaPrezzo)
                {
                    // A null or zero IdArticoloModificaPrezzi selects every article; otherwise
                    // only the article with that Id is updated.
                    if (FunzioniNumeriche.IsNullOrZero(IdArticoloModificaPrezzi) | (!FunzioniNumeriche.IsNullOrZero(IdArticoloModificaPrezzi) & item.Id == IdArticoloModificaPrezzi))
                    {
                        // Stock figures for the chosen deposit and year, with both dates set to 31
                        // December of that year.
                        GiacenzeCalcolo result = LibreriaMagazzino.Giacenze.CalcoloGiacenze(item.Id, (int)IdDepositoRicarica, EsercizioRicarica, 1, new DateTime(EsercizioRicarica, 12, 31), new DateTime(EsercizioRicarica, 12, 31), DGMagazzino);

                        decimal costounitario = 0;
                        // "CM" takes the first non-zero value among CarichiMedia,
                        // CarichiInterniMedia, CostoUltimo and InizialeMedia, in that order. "CU"
                        // tries CostoUltimo, then InizialeMedia. Any other type leaves the cost at
                        // 0, so the article is skipped.
                        switch (PrezziTipoIncremento)
                        {
                            case "CM":
                                costounitario = result.CarichiMedia;
                                if (costounitario == 0)
                                    if (result.CarichiInterniMedia != 0)
                                        costounitario = result.CarichiInterniMedia;
                                if (costounitario == 0)
                                    if (result.CostoUltimo != 0)
                                        costounitario = result.CostoUltimo;
                                if (costounitario == 0)
                                    if (result.InizialeMedia != 0)
                                        costounitario = result.InizialeMedia;
                                break;

                            case "CU":
                                costounitario = result.CostoUltimo;
                                if (costounitario == 0)
                                    if (result.InizialeMedia != 0)
                                        costounitario = result.InizialeMedia;
                                break;
                        }
                        // The cost is raised by the percentage and rounded to PrezziArrotondamento
                        // decimals: 8.00 at 25 with 2 decimals gives 8 + 2 = 10.00.
                        if (!FunzioniNumeriche.IsNullOrZero(costounitario))
                            costounitario = FunzioniNumeriche.Arrotonda(costounitario + (costounitario * PrezziPercentuale / 100), PrezziArrotondamento);
                        // An article with no cost is left as it is. Otherwise each selected
                        // department that has a service row for this article gets the same price,
                        // and departments without one are skipped.
                        if (costounitario != 0)
                        {
                            ListaServiziReparti = provider.CaricaServiziReparti(item.Id, StrutturaCorrente.Id);
                            foreach (Reparti reparto in LRepartiGestioneCombo.Where(z => z.IsSelected))
                            {
                                Servizireparti sr = ListaServiziReparti.FirstOrDefault(x => x.Reparto.Id == reparto.Id);
                                if (sr != null)
                                {
                                    sr.Prezzo = costounitario;
                                    provider.AggiornaServiziReparti(sr);
                                }
                            }
                        }
                    } // fine selezione articoli
                }
            }
            else
            { // caricamento prezzi di magazzino
                // Warehouse path: the same defaults, except the increment type starts at "A".
                PrezziPercentuale = 0;
                PrezziArrotondamento = (int)DGMagazzino.CifreDecimaliPrezzo;
                PrezziTipoIncremento = "A";
                IdArticoloModificaPrezzi = null;

                WPFArticoliModificaPrezzi WPFAMP = new WPFArticoliModificaPrezzi(this);
                WPFAMP.ShowDialog();
                if (WPFAMP.DialogResult.HasValue && !WPFAMP.DialogResult.Value)
                    return;

                // With "R" the entered percentage becomes the markup on purchase price that yields
                // that share of the sale price. Example: 20 becomes 10000 / 80 - 100 = 25, so a
                // purchase price of 100 sells at 125, and 25 is 20% of 125.
                if (PrezziPercentuale != 0)
                    if (PrezziTipoIncremento == "R")
                        PrezziPercentuale = (decimal)(10000 / (100 - PrezziPercentuale) - 100);

                foreach (Articoli.Model.ArticoliStampa item in ListaArticoliModificaPrezzo)
                {
                    if (FunzioniNumeriche.IsNullOrZero(IdArticoloModificaPrezzi) | (!FunzioniNumeriche.IsNullOrZero(IdArticoloModificaPrezzi) & item.Id == IdArticoloModificaPrezzi))
                    {
                        // "A" and "R" set the sale price to the purchase price plus the rounded
                        // increment; "V" raises the current sale price itself. An article whose
                        // base price is null or zero keeps its price, but every selected article
                        // is still passed to AggiornaPrezzi.
                        switch (PrezziTipoIncremento)
                        {
                            case "A":
                            case "R":
                                if (!FunzioniNumeriche.IsNullOrZero(item.PrezzoAcquisto))
                                {
                                    decimal calcolo = 0;

                                    calcolo = ((decimal)item.PrezzoAcquisto * PrezziPercentuale);
                                    // Only the increment is rounded, not the resulting price.
                                    // Example: purchase 12.345 at 10% with 2 decimals gives an
                                    // increment of 1.23 and a sale price of 13.575.
                                    calcolo = FunzioniNumeriche.Arrotonda(calcolo / pdiv, PrezziArrotondamento);
                                    item.PrezzoVendita = item.PrezzoAcquisto + calcolo;
                                }
                                break;

                            case "V":
                                if (!FunzioniNumeriche.IsNullOrZero(item.PrezzoVendita))
                                {
                                    decimal calcolo = 0;

                                    calcolo = ((decimal)item.PrezzoVendita * PrezziPercentuale);
                                    calcolo = FunzioniNumeriche.Arrotonda(calcolo / pdiv, PrezziArrotondamento);
                                    item.PrezzoVendita = item.PrezzoVendita + calcolo;
                                }
                                break;
                        }
                        provider.AggiornaPrezzi(item);
                    } // fine if selezione articoli
                } // fine ciclo
            }

            // Both paths show the price list again once their loop finishes; the early returns
            // above skip this.
            VisualizzaModificaPrezzi();
        }

        // ***** FUNZIONAMENTO STAMPE
        internal void StampaPrezzi()
        {
            List<Main.ParametriReport> ListaParametri = new List<ParametriReport>();
            Main.ParametriReport p = new ParametriReport();

            // The report receives the company name in the parameter RagionprineVaneAzienda.
            p.Nome = "RagionprineVaneAzienda";
            p.Valore = AziendaCorrente.RagionprineVane;
            ListaParametri.Add(p);

            // The report is fed ListaArticoliModificaPrezzo as it stands, including any prices
            // changed by PercentualePrezzi, under the data set name Articoli.
            Main.ElsatixRepo st = new Main.ElsatixRepo("Articoli", ListaArticoliModificaPrezzo, "Articoli.rdlc", ListaParametri);
            st.ShowDialog();
        }
    }
}
