/*
 * Tests the VAT settlement calculation by building the view model without its constructor, filling
 * each list and setting the calculation reads by hand. Calcola then runs the per-activity step for
 * every real activity and the totals step once, in the order the job uses. Register totals carry
 * activity, month and register, V for sales and A for purchases, and only the period's months
 * count. Results are read from the settlement row's fields and from the printed lines in
 * ListaStampa, found by their label. Every test shares one VAT code at 22%, a minimum payment of
 * 100 and interest of 1.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Libreria.GestioneTabelle;
using LibreriaContabilita.Model;
using LiquidazioneIva.Model;
using LiquidazioneIva.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The periodic VAT settlement (230, LiquidazioneIvaVVM.Stampa): once the register totals are
    /// read (CalcoloTotaliIva, from the database), each activity is settled
    /// (CalcoloLiquidazioneIva: purchases and sales, summary) and the activities are summed into
    /// the period's result (StampaTotaliIva: opening credit, variations, unpaid VAT, interest of
    /// quarterly payers, minimum payment). The view model's constructor reads the database, so it
    /// is made without it and the steps are reached by name, in the order the job runs them.
    /// </summary>
    public class LiquidazioneIvaTests
    {
        /// <summary>
        /// An activity with a single year, 2025, whose VAT periodicity and regime are the
        /// arguments; Calcola takes that year by StampaEsercizio, so it must match 2025.
        /// </summary>
        private static Aziendeattivita Attivita(int id, string periodicita, string regime = "N")
        {
            var anno = new Aziendeattivitadatiannuali { IdAttivita = id, Anno = 2025, PeriodicitaIva = periodicita, RegimeIVA = regime };
            return new Aziendeattivita { Id = id, Codice = (byte)id, Descrizione = "Attività " + id, ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali> { anno } };
        }

        /// <summary>
        /// One register total on code 22, in May unless another month is given; indetraibile is the
        /// non-deductible part of its tax.
        /// </summary>
        private static TotaliIva Totale(int idattivita, string registro, decimal imponibile, decimal imposta, int mese = 5, decimal indetraibile = 0)
        {
            return new TotaliIva { IdAttivita = idattivita, Esercizio = 2025, Mese = mese, Registro = registro, Sezionale = 1, CodiceIva = "22", Imponibile = imponibile, Imposta = imposta, ImpostaIndetraibile = indetraibile };
        }

        private static LiquidazioneIvaVVM Modello(int periodo, int meseiniziale, int mesefinale, ObservableCollection<Aziendeattivita> attivita, params TotaliIva[] totali)
        {
            var model = (LiquidazioneIvaVVM)RuntimeHelpers.GetUninitializedObject(typeof(LiquidazioneIvaVVM));
            // The tests read the interest of 1 as one percent (374 gives 3.74) and the minimum as
            // the debt below which nothing is paid before November.
            model.DgContabilita = new Dgcontabilita { ImportoMinimoVersamentoIva = 100, InteressiLiquidazioneTrimestrale = 1 };
            model.MeseLiquidazioneFinale = 13;
            model.StampaEsercizio = 2025;
            model.AnnoRegiva = 2025;
            model.StampaPeriodo = periodo;
            model.MeseIniziale = meseiniziale;
            model.MeseFinale = mesefinale;
            model.MesePrecedente = meseiniziale - 1;
            model.ListaAttivita = attivita;
            // A quarterly list names its periods "... Trimestre", as the screen's does.
            model.ListaPeriodo = new ObservableCollection<Tabelle> { new Tabelle { Id = periodo, Descrizione = mesefinale > meseiniziale ? "II  Trimestre" : "Mese" } };
            // The only VAT code; every total uses it.
            model.ListaCodiciIva = new ObservableCollection<Codiciiva> { new Codiciiva { Codice = "22", Descrizione = "Iva 22%", Aliquota = 22, ComunicazioneDatiIvaVendite = 1 } };
            model.ListaSezionaliIva = new ObservableCollection<Sezionaliiva>();
            model.ListaCrediti = new ObservableCollection<CreditiImposta>();
            model.ListaLiquidazioniIva = new ObservableCollection<Liquidazioneiva>();
            // The settlement row the results are written to, dated by the period's last month.
            model.LiquidazioneIva = new Liquidazioneiva { Esercizio = 2025, Mese = mesefinale };
            // Left empty, with no amounts set.
            model.LiquidazionePrecedente = new Liquidazioneiva();
            model.TotaliIva = new ObservableCollection<TotaliIva>(totali);
            model.ListaDatiAttivita = new ObservableCollection<DatiLiquidazioneAttivita>();
            model.ListaStampa = new ObservableCollection<DatiStampa>();
            // Starts empty, not null.
            model.CalcoloStampa = string.Empty;
            return model;
        }

        // As the job does: each activity with its year's data, then the period's totals.
        private static void Calcola(LiquidazioneIvaVVM model)
        {
            // Chosen by parameter types, so the overload taking an activity and a list of
            // movements is the one called; the list is always passed empty.
            var attivita = typeof(LiquidazioneIvaVVM).GetMethod("CalcoloLiquidazioneIva", BindingFlags.NonPublic | BindingFlags.Instance,
                new[] { typeof(Aziendeattivita), typeof(ObservableCollection<Primanota>) });
            // Leaves out the all-activities entry with Id 0 that one test puts first.
            foreach (var item in model.ListaAttivita.Where(x => x.Id != 0))
            {
                // Each activity's year data is put on the model before its step runs, since the
                // step reads it from there.
                model.AttivitaDatiAnnuali = item.ListaEsercizi.First(a => a.Anno == model.StampaEsercizio);
                attivita.Invoke(model, new object[] { item, new ObservableCollection<Primanota>() });
            }
            // Runs once, after every activity, to sum them into LiquidazioneIva and fill
            // ListaStampa.
            typeof(LiquidazioneIvaVVM).GetMethod("StampaTotaliIva", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        /// <summary>
        /// Returns the first printed line that begins with the border character and the label
        /// followed by a space, or null when none does.
        /// </summary>
        private static string Riga(LiquidazioneIvaVVM model, string descrizione) => model.ListaStampa.Select(x => x.Riga).FirstOrDefault(x => x.StartsWith("│" + descrizione + " "));

        [Fact]
        public void MensileIlDebitoOltreIlMinimoEDaVersare()
        {
            // The April sale lies outside a May period and must be ignored.
            var model = Modello(5, 5, 5, new ObservableCollection<Aziendeattivita> { Attivita(1, "M") },
                Totale(1, "V", 1000, 220), Totale(1, "A", 400, 88), Totale(1, "V", 500, 110, mese: 4));

            Calcola(model);

            // Only May's rows: 220 on sales less 88 on purchases.
            Assert.Equal(132m, model.ListaDatiAttivita.Single().Saldo);
            Assert.Contains("220.00", Riga(model, "Vendite"));
            // With no credit, variation or interest, the period, settlement and final results all
            // equal 132, and being above the minimum of 100 it is all payable.
            Assert.Equal(132m, model.LiquidazioneIva.CreditoDebitoPeriodo);
            Assert.Equal(132m, model.LiquidazioneIva.RisultatoLiquidazione);
            Assert.Equal(132m, model.LiquidazioneIva.RisultatoFinale);
            Assert.Equal(132m, model.LiquidazioneIva.ImportoDaVersare);
            Assert.NotNull(Riga(model, "Iva da versare"));
        }

        [Fact]
        public void UnDebitoSottoIlMinimoSiVersaSoloAFineAnno()
        {
            // 44 due is below the minimum of 100, so nothing is paid and the print shows a debt
            // line instead.
            var maggio = Modello(5, 5, 5, new ObservableCollection<Aziendeattivita> { Attivita(1, "M") }, Totale(1, "V", 200, 44));
            Calcola(maggio);
            Assert.Equal(44m, maggio.LiquidazioneIva.RisultatoFinale);
            Assert.Equal(0m, maggio.LiquidazioneIva.ImportoDaVersare);
            Assert.NotNull(Riga(maggio, "Iva a debito"));

            // From November a monthly payer pays whatever is due.
            var novembre = Modello(11, 11, 11, new ObservableCollection<Aziendeattivita> { Attivita(1, "M") }, Totale(1, "V", 200, 44, mese: 11));
            // In November the same 44 is payable in full.
            Calcola(novembre);
            Assert.Equal(44m, novembre.LiquidazioneIva.ImportoDaVersare);
        }

        [Fact]
        public void IlCreditoTieneFuoriLaParteIndetraibile()
        {
            var model = Modello(5, 5, 5, new ObservableCollection<Aziendeattivita> { Attivita(1, "M") },
                Totale(1, "V", 100, 22), Totale(1, "A", 1000, 220, indetraibile: 20));

            Calcola(model);

            // 220 of purchases, 20 of it not deductible, against 22 on sales.
            Assert.Contains("20.00", Riga(model, "Iva indetraibile"));
            // Deductible purchase VAT is 220 − 20 = 200, and 22 − 200 = −178 is a credit, so
            // nothing is paid.
            Assert.Equal(-178m, model.LiquidazioneIva.RisultatoFinale);
            Assert.Equal(0m, model.LiquidazioneIva.ImportoDaVersare);
            Assert.Contains("178.00", Riga(model, "Iva a credito"));
        }

        [Fact]
        public void CreditoInizialeVariazioneEIvaVersataInEccesso()
        {
            var model = Modello(5, 5, 5, new ObservableCollection<Aziendeattivita> { Attivita(1, "M") }, Totale(1, "V", 1000, 220));
            model.LiquidazioneIva.CreditoIvaIniziale = 50;
            model.LiquidazioneIva.VariazioneImpostaDebito = 10;
            model.LiquidazioneIva.IvaNonVersataCredito = 5;

            Calcola(model);

            // 220 less the year's opening credit, plus the variation, less the VAT paid in excess.
            Assert.NotNull(Riga(model, "Credito iniziale utilizzato"));
            // 220 − 50 + 10 − 5 = 175; the excess payment is kept as −5 in IvaNonVersata.
            Assert.Equal(175m, model.LiquidazioneIva.RisultatoFinale);
            Assert.Equal(175m, model.LiquidazioneIva.ImportoDaVersare);
            Assert.Equal(10m, model.LiquidazioneIva.VariazioneImposta);
            Assert.Equal(-5m, model.LiquidazioneIva.IvaNonVersata);
        }

        [Fact]
        public void IlTrimestralePagaGliInteressiSalvoEccezioni()
        {
            // The March sale falls before the quarter and is ignored.
            var model = Modello(2, 4, 6, new ObservableCollection<Aziendeattivita> { Attivita(1, "T") },
                Totale(1, "V", 2000, 440, mese: 4), Totale(1, "A", 300, 66, mese: 6), Totale(1, "V", 100, 22, mese: 3));
            Calcola(model);
            // April to June: 374 due, 1% interest on it.
            Assert.Equal(374m, model.LiquidazioneIva.RisultatoLiquidazione);
            // The interest is added to the settlement result to give the final amount: 374 + 3.74
            // = 377.74.
            Assert.Equal(3.74m, model.LiquidazioneIva.InteressiLiquidazione);
            Assert.Equal(377.74m, model.LiquidazioneIva.RisultatoFinale);
            Assert.Equal(377.74m, model.LiquidazioneIva.ImportoDaVersare);

            // Regime "S" and a separate fourth-quarter payment owe no interest.
            var speciale = Modello(2, 4, 6, new ObservableCollection<Aziendeattivita> { Attivita(1, "T", "S") }, Totale(1, "V", 2000, 440, mese: 4));
            Calcola(speciale);
            Assert.Equal(0m, speciale.LiquidazioneIva.InteressiLiquidazione);
            var separato = Modello(2, 4, 6, new ObservableCollection<Aziendeattivita> { Attivita(1, "T") }, Totale(1, "V", 2000, 440, mese: 4));
            // The flag is set on the year data that Calcola hands to the step; the final result is
            // then the bare 440.
            separato.ListaAttivita[0].ListaEsercizi[0].VersamentoIVTrimestre = true;
            Calcola(separato);
            Assert.Equal(0m, separato.LiquidazioneIva.InteressiLiquidazione);
            Assert.Equal(440m, separato.LiquidazioneIva.RisultatoFinale);
        }

        [Fact]
        public void LeAttivitaSiSommanoEQuelleSenzaMovimentiRestanoFuori()
        {
            // The first entry, Id 0, stands for all activities and is skipped by Calcola; activity
            // 3 has no totals.
            var attivita = new ObservableCollection<Aziendeattivita> { new Aziendeattivita { Descrizione = "Tutte le attività" }, Attivita(1, "M"), Attivita(2, "M"), Attivita(3, "M") };
            var model = Modello(5, 5, 5, attivita, Totale(1, "V", 1000, 220), Totale(2, "A", 500, 110), Totale(2, "V", 100, 22));

            Calcola(model);

            // Only activities with movements get a data row, in list order.
            Assert.Equal(new[] { 1, 2 }, model.ListaDatiAttivita.Select(x => x.IdAttivita));
            Assert.NotNull(Riga(model, "Riepilogo di tutte le attività"));
            // 220 due on the first, 88 of credit on the second.
            Assert.Equal(132m, model.LiquidazioneIva.RisultatoFinale);
            // 220 − 88 = 132, above the minimum, so it is all payable.
            Assert.Equal(132m, model.LiquidazioneIva.ImportoDaVersare);
        }
    }
}
