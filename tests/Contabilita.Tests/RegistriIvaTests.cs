/*
 * Drives the VAT register print's private steps on a view model that never ran its constructor.
 * Modello sets only the state those steps read. Rigo builds a printed row with IntestaRigo and
 * then groups it with CalcoloGruppo. Totali fills in the signed amounts and lets AggiornaTotali
 * add the row to TotaliRegistroIva. CalcolaTotali folds those totals into RiepilogoTotali, so it
 * runs after every row is added. Each test makes its own model because the totals pile up in its
 * collections.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using LibreriaContabilita.Model;
using RegistriIva.Model;
using RegistriIva.VVModel;
using Riga = RegistriIva.Model.RegistriIva;

namespace Contabilita.Tests
{
    /// <summary>
    /// The VAT register print (RegistriIvaVVM.Stampa): for each VAT line of the register it builds
    /// the printed row (IntestaRigo), its group of activity, section and period (CalcoloGruppo) and
    /// the totals by group and VAT code (AggiornaTotali), then the summary of the sections
    /// (CalcolaTotali). The view model's constructor reads the database, so it is skipped and the
    /// private steps are reached by name.
    /// </summary>
    public class RegistriIvaTests
    {
        private static RegistriIvaVVM Modello(string tipostampa, string periodicita)
        {
            // GetUninitializedObject runs no constructor and no field initializer, so any member
            // the private steps read must be set below or it stays null.
            var model = (RegistriIvaVVM)RuntimeHelpers.GetUninitializedObject(typeof(RegistriIvaVVM));
            model.StampaTipoStampa = tipostampa;
            model.RegistroIva = "A";
            model.StampaEsercizio = 2024;
            // The periodicity sets the period part of the group: in a definitive print May gives
            // 05 with "M" and 02 with "T".
            model.AttivitaDatiAnnuali = new Aziendeattivitadatiannuali { PeriodicitaIva = periodicita };
            // The totals are expected to carry these descriptions, such as "Iva 22%".
            model.ListaCodiciIva = new ObservableCollection<Codiciiva>
            {
                new Codiciiva { Codice = "22", Descrizione = "Iva 22%", Aliquota = 22 },
                new Codiciiva { Codice = "10", Descrizione = "Iva 10%", Aliquota = 10 },
            };
            // These start empty; AggiornaTotali and CalcolaTotali fill them and the tests read
            // them afterwards.
            model.TotaliRegistroIva = new ObservableCollection<TotaliRegistriIva>();
            model.RiepilogoTotali = new ObservableCollection<TotaliStampa>();
            model.RiepilogoTotaliAnnuali = new ObservableCollection<TotaliStampaAnnuali>();
            return model;
        }

        private static object Chiama(RegistriIvaVVM model, string metodo, params object[] argomenti)
        {
            // If the name is not found, GetMethod returns null and Invoke throws
            // NullReferenceException; an exception inside the method comes back wrapped in
            // TargetInvocationException.
            return typeof(RegistriIvaVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);
        }

        private static Riga Rigo(RegistriIvaVVM model, int sezionale, DateTime data)
        {
            var attivita = new Aziendeattivita { Codice = 12, Descrizione = "Commercio" };
            var pn = new Primanota { SezionaleIVA = sezionale, ProtocolloIva = 7, DataRegistroIva = data };
            // IntestaRigo takes its arguments by position. The last one, 5, is expected back as
            // IdPrimaNotaIva, and section 3 with "Acquisti" as "3 Acquisti".
            var rigo = (Riga)Chiama(model, "IntestaRigo", attivita, "REGISTRO ACQUISTI", 1, pn, new Sezionaliiva { Descrizione = "Acquisti" }, 5);
            // CalcoloGruppo works on the row IntestaRigo returned, so it must come second.
            Chiama(model, "CalcoloGruppo", rigo);
            return rigo;
        }

        private static void Totali(RegistriIvaVVM model, Riga rigo, int segno, Primanotaiva iva)
        {
            // As the print does: a gift line's code takes the "O" suffix.
            rigo.CodiceIva = iva.CodiceIva + (iva.swOmaggio == true ? "O" : "");
            rigo.swOmaggio = iva.swOmaggio == true;
            // The sign makes a credit note's amounts negative, so adding it to the same total
            // subtracts it.
            rigo.Imponibile = iva.Imponibile * segno;
            rigo.Imposta = iva.Imposta * segno;
            // The source VAT line goes in too, because the non-deductible share comes from its
            // IndetraibilitaIva.
            Chiama(model, "AggiornaTotali", "P", rigo, iva);
        }

        [Fact]
        public void TotaliDelTrimestreConIvaIndetraibileENotaDiCredito()
        {
            var model = Modello("D", "T");
            var fattura = Rigo(model, 3, new DateTime(2024, 5, 10));
            // 001200302 is activity 12 as 0012, section 3 as 003, and May in quarter 2 as 02.
            Assert.Equal("001200302", fattura.Gruppo);
            Assert.Equal(12, fattura.CodiceAttivita);
            Assert.Equal("3 Acquisti", fattura.DescrizioneSezionale);
            Assert.Equal(5, fattura.IdPrimaNotaIva);

            Totali(model, fattura, 1, new Primanotaiva { CodiceIva = "22", Imponibile = 1000, Imposta = 220, IndetraibilitaIva = 40 });
            // The credit note is dated June, in the same quarter and section, so it lands in the
            // invoice's total.
            Totali(model, Rigo(model, 3, new DateTime(2024, 6, 3)), -1, new Primanotaiva { CodiceIva = "22", Imponibile = 500, Imposta = 110, IndetraibilitaIva = 40 });

            // The non-deductible 40% leaves the tax column; the credit note takes its share back.
            var totale = Assert.Single(model.TotaliRegistroIva);
            Assert.Equal("001200302", totale.Gruppo);
            Assert.Equal("Iva 22%", totale.DescrizioneCodiceIva);
            // Worked: taxable 1000 − 500 = 500; tax 220 − 110 = 110, of which 40% = 44 is
            // non-deductible and 66 remains.
            Assert.Equal(500, totale.Imponibile);
            Assert.Equal(66, totale.Imposta);
            Assert.Equal(44, totale.ImpostaIndetraibile);
        }

        [Fact]
        public void GruppoPerPeriodoSoloNelleStampeDefinitive()
        {
            var maggio = new DateTime(2024, 5, 10);
            // P and M prints keep only activity and section, whatever the periodicity.
            Assert.Equal("0012003", Rigo(Modello("P", "M"), 3, maggio).Gruppo);
            Assert.Equal("0012003", Rigo(Modello("M", "T"), 3, maggio).Gruppo);
            Assert.Equal("001200305", Rigo(Modello("D", "M"), 3, maggio).Gruppo);
            // With periodicity "A" the period part is 01 for this May date.
            Assert.Equal("001200301", Rigo(Modello("R", "A"), 3, maggio).Gruppo);
            // December 31 falls in the fourth quarter, hence 04.
            Assert.Equal("001200304", Rigo(Modello("D", "T"), 3, new DateTime(2024, 12, 31)).Gruppo);
        }

        [Fact]
        public void OmaggiAParteEDueCodiciPerRigo()
        {
            var model = Modello("D", "T");
            var giugno = new DateTime(2024, 6, 3);
            // Section 1 holds code 22. Section 2 holds 22, 10 and a gift of 22, which gives four
            // separate totals.
            Totali(model, Rigo(model, 1, giugno), 1, new Primanotaiva { CodiceIva = "22", Imponibile = 100, Imposta = 22 });
            Totali(model, Rigo(model, 2, giugno), 1, new Primanotaiva { CodiceIva = "22", Imponibile = 200, Imposta = 44 });
            Totali(model, Rigo(model, 2, giugno), 1, new Primanotaiva { CodiceIva = "10", Imponibile = 50, Imposta = 5 });
            Totali(model, Rigo(model, 2, giugno), 1, new Primanotaiva { CodiceIva = "22", Imponibile = 10, Imposta = 2.2m, swOmaggio = true });

            // A gift has its own total, named so, in its section.
            var totaleomaggio = model.TotaliRegistroIva.Single(x => x.swOmaggio);
            Assert.Equal("22O", totaleomaggio.CodiceIva);
            Assert.Equal("Iva 22%-OMAGGIO", totaleomaggio.DescrizioneCodiceIva);
            Assert.Equal(4, model.TotaliRegistroIva.Count);

            // The summary merges the sections of the activity by quarter and leaves gifts out.
            Chiama(model, "CalcolaTotali", "P");
            var riepilogo = Assert.Single(model.RiepilogoTotali);
            // 001202 drops the section, activity 0012 plus quarter 02, so sections 1 and 2 merge.
            Assert.Equal("001202", riepilogo.Gruppo);
            // Code 22 adds 100 + 200 = 300 and 22 + 44 = 66; the gift's 10 and 2.2 are not in it.
            Assert.Equal(("22", 300m, 66m), (riepilogo.CodiceIva01, riepilogo.Imponibile01, riepilogo.Imposta01));
            Assert.Equal(("10", 50m, 5m), (riepilogo.CodiceIva02, riepilogo.Imponibile02, riepilogo.Imposta02));
            Assert.Empty(model.RiepilogoTotaliAnnuali);
        }
    }
}
