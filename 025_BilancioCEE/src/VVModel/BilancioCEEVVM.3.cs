/*
 * Computes a CEE balance for the current period. After confirmation, it takes the ledger balances
 * for the period, clears previous values and their account rows, and makes sure every taxonomy
 * node has a value row. Each non-zero balance is then mapped through a link record to a taxonomy
 * node, where a signed per-account row is added. Node sums are rounded, and the sections are
 * loaded and totalled in a fixed order. Profit (assets minus liabilities) is then reconciled with
 * the income statement result. Annotations can be copied from the previous year before the balance
 * is saved and the taxonomy reloaded.
 */
using System;
using System.ComponentModel;
using System.Linq;
using BilancioCEE.Model;
using System.Windows;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;
using BilancioCEE.DataAccess;
using Libreria;
using LibreriaContabilita;


namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM: INotifyPropertyChanged
    {
        internal void CalcoloBilancioCee()
        {
            // With no balance type chosen, the method returns before any prompt, so nothing is
            // changed.
            if (String.IsNullOrEmpty(TipoBilancio))
                return;
            // Yes is the default button; answering No stops before any data is touched.
            if (MessageBox.Show("Confermi il calcolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;

            var riportaannotazioni = false;
            // The answer is only stored here; it is applied after all totals are computed and
            // before the save.
            if (MessageBox.Show("Riporto annotazioni da anno precedente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                riportaannotazioni = true;


            // The mapping loop below dereferences ListaRaccordi, so CaricaTassonomia(true) is
            // called first when it is still null.
            if (ListaRaccordi == null)
                CaricaTassonomia(true);

            // swCalcolo stays false for the whole run and is set back to true only on the last
            // line, so an exception leaves it false.
            swCalcolo = false;

            var lista = MovimentiContabili.CalcoloSaldi(esercizio: Esercizio, dataInizio: DataInizio, dataFine: DataFine, confermatoProvvisorio: "R", aggiornaScadenze: true);


            // Importo is reset to null so nodes that get no account rows stay null, because the
            // summing loop only assigns nodes with rows. Rows already saved (Id not 0) have their
            // stored account rows deleted through the provider.
            foreach (var item in BilancioCorrente.ListaValori)
            {
                item.Importo = null;
                item.ListaConti = new();
                if (item.Id != 0)
                    provider.CancellaConti((int)item.Id);
            }
            // Existing rows are matched by IdTassonomia and reused, so each taxonomy node gets a
            // row without duplicates. Later lookups by node id (profit, totals, reconciliation
            // targets) rely on this.
            foreach (var item in ListaTassonomia)
            {
                //CODICE CEE
                var importo = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == item.Id);
                if (importo == null)
                {
                    importo = new();
                    importo.IdCeeBilancio = BilancioCorrente.Id;
                    importo.IdTassonomia = item.Id;
                    importo.ListaConti = new();
                    BilancioCorrente.ListaValori.Add(importo);
                }
            }

            //ora devo abbinare la tassonomia e non los scheda contabile
            foreach (var item in lista)
            {
                // Zero balances create no account row and show no warning.
                if (item.Saldo != 0)
                {
                    // sw is the sign multiplier for the stored amount; idbilancio 0 means no
                    // target node was found.
                    var sw = 1;
                    int? idbilancio = 0;
                    Raccorditassonomia raccordo = null;
                    //Sottoconti dare/avere
                    switch (item.TipoConto)
                    {
                        // Customer/supplier-type balances are linked through the sector of the
                        // clifor record. First throws if the id is not in ListaClifor. A missing
                        // link shows a warning, skips this balance and the calculation continues.
                        case "C":
                        case "F":
                        case "S": //Movimenti per ricavi/costi
                            var cliente = ListaClifor.First(x => x.Id == item.IdConto);
                            raccordo = ListaRaccordi.FirstOrDefault(x => x.Tipo == item.TipoConto
                            && x.IdSettoreAttivita == cliente.IdSettoreAttivita
                            && (x.TipoRaccordo == null || x.TipoRaccordo == "B"));
                            if (raccordo == null)
                            {
                                MessageBox.Show("Controllare clifor " + cliente.Codice.ToString().Trim() + "-" + cliente.RagionprineVane.Trim() ,InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                            }
                            break;
                        // Ledger sub-accounts are linked by their own id and TipoSottoconto. A
                        // TipoConto outside these cases leaves raccordo null without any warning.
                        case "G": //Sottoconti
                            var conto = ListaSottoconti.First(x => x.Id == item.IdConto);
                            raccordo = ListaRaccordi.FirstOrDefault(x => x.Tipo == item.TipoSottoconto
                            && x.IdSchedaContabile == item.IdConto
                            && (x.TipoRaccordo == null || x.TipoRaccordo == "B"));
                            if (raccordo == null)
                            {
                                MessageBox.Show("Controllare il conto " + conto.Codice.ToString().Trim() + "-" + conto.Descrizione.Trim(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                            }
                            break;
                    }
                    if (raccordo != null)
                    {
                        // A positive balance uses the positive node and sign, a negative one the
                        // negative node and sign. For example, a balance of -300 with
                        // SegnoNegativo "-" gives sw -1 and a stored amount of 300 * -1 = -300.
                        // With any other sign it gives +300.
                        if (item.Saldo > 0)
                        {
                            idbilancio = raccordo.IdTassonomiaPositivo;
                            if (raccordo.SegnoPositivo == "-") 
                                sw = -1;
                        }
                        if (item.Saldo < 0)
                        {
                            idbilancio = raccordo.IdTassonomiaNegativo;
                            if (raccordo.SegnoNegativo == "-")
                                sw = -1;
                        }
                    }
                    // Balances whose link points to no node are skipped.
                    if (!idbilancio.IsNullOrZero())
                    {
                       

                        var importo = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idbilancio);
                        // A node id that is missing from ListaTassonomia still gets a new value
                        // row here.
                        if (importo == null)
                        {
                            importo = new();
                            importo.IdCeeBilancio = BilancioCorrente.Id;
                            importo.IdTassonomia = (int)idbilancio;
                            importo.ListaConti = new();
                            BilancioCorrente.ListaValori.Add(importo);
                        }
                        var scheda = new Ceebilancioconti();
                        scheda.IdCeeBilancioValori = importo.Id;
                        scheda.Tipo = item.TipoConto;
                        scheda.IdSottoconto = item.IdConto;
                        // The amount keeps the balance's magnitude and takes its sign only from
                        // the link, so the ledger sign itself is dropped.
                        scheda.Importo = Math.Abs(item.Saldo) * sw;

                       importo.ListaConti.Add(scheda);
                    }
                }
            }
            // Sums are rounded to zero decimals and stored as an int; for example, rows of 100.40
            // and 200.30 sum to 300.70 before rounding.
            foreach (var item in BilancioCorrente.ListaValori)
            {
                if (item.ListaConti.Count() != 0)
                    item.Importo = (int)FunzioniNumeriche.Arrotonda(item.ListaConti.Sum(x => x.Importo), 0);
            }

            // For balance types other than those listed, utile stays this new object, which is not
            // part of ListaValori. LeggiValoreCEE may return null, hence the check below.
            var utile = new Ceebilanciovalori();
            switch (TipoBilancio)
            {
                case "CEEA":
                case "MICRO":
                    utile = LeggiValoreCEE("PPAIX");
                    break;
                case "FINA":
                    utile = LeggiValoreCEE("PP170");
                    break;
            }
            // The profit node is cleared so the section totals computed next start without a
            // previous profit figure.
            if (utile != null)
                utile.Importo = null;

            // The assets section is the "AP" child of this balance type's root node of type "P";
            // it is loaded and then totalled. First throws if either node is missing.
            var idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Tipo == "P").Id;
            idparent = ListaTassonomia.First(x => x.Tipo == "AP" && x.IdParent == idparent).Id;
            CaricaBilancio("AP", idparent);
            CalcoloTotaliBilancio(false);

            idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Tipo == "P").Id;
            idparent = ListaTassonomia.First(x => x.Tipo == "PP" && x.IdParent == idparent).Id;
            CaricaBilancio("PP", idparent);
            CalcoloTotaliBilancio(false);

            var idap = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "AP").Id;
            var idpp = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "PP").Id;
            var totaleattivo = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idap);
            var totalepassivo = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idpp);
            // For example, assets 1000 and liabilities 940 give a profit of 60. With nullable
            // amounts, a null total on either side yields null.
            utile.Importo = totaleattivo.Importo - totalepassivo.Importo;

            // Liabilities are loaded and totalled a second time so their totals include the profit
            // just written.
            idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Tipo == "P").Id;
            idparent = ListaTassonomia.First(x => x.Tipo == "PP" && x.IdParent == idparent).Id;
            CaricaBilancio("PP", idparent);
            CalcoloTotaliBilancio(false);

            // The section of type "O" is loaded and totalled next, then the income statement,
            // which is found by its description.
            idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Tipo == "O").Id;
            CaricaBilancio("AO", idparent);
            CalcoloTotaliBilancio(false);

            idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Descrizione == "Conto economico").Id;
            CaricaBilancio("E", idparent);
            CalcoloTotaliBilancio(false);

            switch (TipoBilancio)
            {
                case "CEEA":
                case "MICRO":
                    {
                        var ide23 = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "E23").Id;
                        var risultato = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == ide23);
                        // Reconciliation depends on the fiscal year: 2014–2015 and 2016–2024 use
                        // different nodes, and other years get no adjustment.
                        if (Esercizio >= 2014 && Esercizio <= 2015)
                        {
                            // For example, with utile 60 and E23 at 45, the 15 is added to EE20c.
                            // With E23 at 70, the 10 is added to EE21d instead. The income
                            // statement is then reloaded so that bridator totals include the added
                            // amount.
                            if (utile.Importo != risultato.Importo)
                            {
                                if (utile.Importo > risultato.Importo)
                                {
                                    var idee20c = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "EE20c").Id;
                                    var valore = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idee20c);
                                    valore.Importo = FunzioniNumeriche.AggiungiValore(valore.Importo, utile.Importo - risultato.Importo);
                                }
                                else
                                {
                                    var idee21d = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "EE21d").Id;
                                    var valore = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idee21d);
                                    valore.Importo = FunzioniNumeriche.AggiungiValore(valore.Importo, risultato.Importo - utile.Importo);
                                }
                                idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Descrizione == "Conto economico").Id;
                                CaricaBilancio("E", idparent);
                                CalcoloTotaliBilancio(false);
                            }
                        }
                        else if (Esercizio >= 2016 && Esercizio <= 2024)
                        {
                            // With profit 60 and E23 at 45, the 15 is added to EA5a. With E23 at
                            // 70, the 10 is added to EB14. The income statement is then reloaded
                            // and totalled.
                            if (utile.Importo != risultato.Importo)
                            {
                                if (utile.Importo > risultato.Importo)
                                {
                                    var idea5a = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "EA5a").Id;
                                    var valore = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idea5a);
                                    valore.Importo = FunzioniNumeriche.AggiungiValore(valore.Importo, utile.Importo - risultato.Importo);
                                }
                                else
                                {
                                    var ideb14 = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "EB14").Id;
                                    var valore = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == ideb14);
                                    valore.Importo = FunzioniNumeriche.AggiungiValore(valore.Importo, risultato.Importo - utile.Importo);
                                }
                                idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Descrizione == "Conto economico").Id;
                                CaricaBilancio("E", idparent);
                                CalcoloTotaliBilancio(false);
                            }
                        }
                        break;
                    }
                case "FINA":
                    {
                        var idea140 = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "EA140").Id;
                        var ea140 = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idea140);
                        var ideb100 = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "EB100").Id;
                        var eb100 = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == ideb100);
                        // For FINA the profit is written (not added) into EA140 when positive.
                        // Otherwise its absolute value goes into EB100, so a zero profit sets
                        // EB100 to 0. Importo.Value throws if the profit is null.
                        if (utile.Importo > 0)
                            ea140.Importo = utile.Importo;
                        else
                            eb100.Importo = Math.Abs(utile.Importo.Value);
                        idparent = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Descrizione == "Conto economico").Id;
                        CaricaBilancio("E", idparent);
                        CalcoloTotaliBilancio(false);
                        break;
                    }
            }

            // Non-empty annotations from the previous year overwrite the current ones by matching
            // taxonomy id. Nodes with no counterpart in the current balance are ignored.
            if (riportaannotazioni)
            {
                var antecedente = provider.LeggiBilancio(Esercizio - 1);
                if (antecedente != null)
                {
                    foreach (var item in antecedente.ListaValori.Where(x => !String.IsNullOrEmpty(x.Annotazioni)))
                    {
                        var valore = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == item.IdTassonomia);
                        if (valore != null)
                            valore.Annotazioni = item.Annotazioni;
                    }
                }
            }

            // Values, account rows and copied annotations are saved in one call, after all section
            // totals and the reconciliation.
            provider.AggiornaCEE(BilancioCorrente, false);

            // The taxonomy is reloaded with false after saving, unlike the earlier load with true.
            CaricaTassonomia(false);

            MessageBox.Show("Fine calcolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            swCalcolo = true;
        }
    }
}
