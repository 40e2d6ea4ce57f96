/*
 * Checks how the pay-item statistics provider turns a flat list of tabulated values into report
 * rows, and how the view model loads and edits a layout. ComponiCDR groups values by employee and
 * layout line into month columns plus a total. ComponiSV puts each line into the column numbered
 * by its order, one row per month for "SVM" or a single period row for "SVT". ValoreVoce and
 * ValoreCampo pick one number from a payslip body row or from a payslip field named by a string.
 * The view-model test skips the constructor, so only CaricaTabulato, CancellaVoce and
 * PassaSegnalibro are exercised.
 */
using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using System.Text;
using Libreria.Model;
using StatisticaVociCedolino.DataAccess;
using StatisticaVociCedolino.Model;
using StatisticaVociCedolino.VVModel;
using Valore = StatisticaVociCedolino.DataAccess.StatisticaVociCedolinoProvider.ValoreTabulato;

namespace Paghe.Tests
{
    /// <summary>
    /// The pay-item statistics (131): a layout's values laid out as the summary payslip (months
    /// and total per employee and line) and as the item statistics (lines in columns, per month or
    /// for the period), the value of an item and of a bookmark, and the layout's lines.
    /// </summary>
    public class StatisticaVociCedolinoTests
    {
        /// <summary>
        /// An item line (Tipo "V") at order 1 reading the product ("P"); Segnalibro below is a
        /// bookmark line (Tipo "S") at order 2.
        /// </summary>
        static readonly TabulatoDettaglio Voce = new() { Ordine = 1, Tipo = "V", IdRef = 7, TipoValore = "P" };
        static readonly TabulatoDettaglio Segnalibro = new() { Ordine = 2, Tipo = "S", IdRef = 3 };

        /// <summary>
        /// The employment id doubles as serial number, the name is "D" plus that id, and IdRef
        /// falls back to the line's own reference unless a per-item one is given.
        /// </summary>
        static Valore V(int rapporto, int mese, TabulatoDettaglio dett, decimal? valore, int? idref = null) =>
            new() { IdRapportoLavoro = rapporto, Matricola = rapporto, RagionprineVane = "D" + rapporto, Mese = mese, Dettaglio = dett, IdRef = idref ?? dett.IdRef, Valore = valore };

        [Fact]
        public void Il_cedolone_somma_i_mesi_e_il_totale_per_dipendente_e_riga()
        {
            // Employee 2 comes before employee 1 in the input, so the expected order shows that
            // ComponiCDR keeps that order rather than sorting by id.
            var valori = new List<Valore>
            {
                V(2, 1, Segnalibro, 5), V(2, 1, Voce, 100), V(2, 1, Voce, 20), V(2, 3, Voce, 50),
                V(1, 1, Voce, 10), V(1, 2, Voce, null)
            };
            var righe = StatisticaVociCedolinoProvider.ComponiCDR(valori);
            // The print order of the employees stays; within one, the lines by their order.
            Assert.Equal(new[] { (2, 1), (2, 2), (1, 1) }, righe.Select(z => (z.IdRapportoLavoro, z.Ordine)));
            // Two values for the same employee, month and line are summed: 100 + 20 = 120.
            Assert.Equal(120, righe[0].Mese01);
            Assert.Equal(50, righe[0].Mese03);
            // A month with no value stays null, not zero.
            Assert.Null(righe[0].Mese02);
            // The total adds every month of the line: 120 + 50 = 170.
            Assert.Equal(170, righe[0].Totali);
            Assert.Equal(5, righe[1].Totali);
            // A null value leaves its month null and adds nothing, so the total is still 10.
            Assert.Null(righe[2].Mese02);
            Assert.Equal(10, righe[2].Totali);
        }

        [Fact]
        public void La_riga_di_tutte_le_voci_da_una_riga_per_voce()
        {
            // IdRef 0 on an item line stands for every item; each value then carries its own item
            // reference.
            var tutte = new TabulatoDettaglio { Ordine = 1, Tipo = "V", IdRef = 0, TipoValore = "P" };
            var righe = StatisticaVociCedolinoProvider.ComponiCDR(new List<Valore> { V(1, 1, tutte, 4, 30), V(1, 1, tutte, 6, 12), V(1, 2, tutte, 1, 30) });
            // One row per item reference, ordered by it: 12 comes before 30 although 30 came
            // first, and the row for 30 totals 4 + 1 = 5.
            Assert.Equal(new[] { 12, 30 }, righe.Select(z => z.IdRef));
            Assert.Equal(5, righe[1].Totali);
        }

        [Fact]
        public void La_statistica_mette_le_righe_in_colonna_per_mese_o_per_periodo()
        {
            // A line with order 21; the assertions below only require that its 99 does not land in
            // columns 1 or 2.
            var oltre = new TabulatoDettaglio { Ordine = 21, Tipo = "V", IdRef = 9 };
            var valori = new List<Valore> { V(1, 1, Voce, 10), V(1, 1, Segnalibro, 2), V(1, 2, Voce, 5), V(1, 2, oltre, 99) };

            // With "SVM" there is one row per month, each line's value in the column numbered by
            // its order.
            var mese = StatisticaVociCedolinoProvider.ComponiSV(valori, "SVM");
            Assert.Equal(new[] { 1, 2 }, mese.Select(z => z.Mese));
            Assert.Equal(10, mese[0].Colonna01);
            Assert.Equal(2, mese[0].Colonna02);
            Assert.Equal(5, mese[1].Colonna01);
            // The bookmark has no value in month 2, so its column stays null.
            Assert.Null(mese[1].Colonna02);

            // With "SVT" the months collapse into a single row with Mese 0, and column 1 sums 10 +
            // 5 = 15.
            var periodo = Assert.Single(StatisticaVociCedolinoProvider.ComponiSV(valori, "SVT"));
            Assert.Equal(0, periodo.Mese);
            Assert.Equal(15, periodo.Colonna01);
            Assert.Equal(2, periodo.Colonna02);
        }

        [Fact]
        public void Il_valore_di_una_voce_e_di_un_segnalibro()
        {
            // ValoreVoce reads Prodotto for "P", DatoBase for "D" and Moltiplicatore for "M"; any
            // other letter gives null.
            var riga = new cedolinicorpo { Prodotto = 3, DatoBase = 4, Moltiplicatore = 5 };
            Assert.Equal(3, StatisticaVociCedolinoProvider.ValoreVoce(riga, "P"));
            Assert.Equal(4, StatisticaVociCedolinoProvider.ValoreVoce(riga, "D"));
            Assert.Equal(5, StatisticaVociCedolinoProvider.ValoreVoce(riga, "M"));
            Assert.Null(StatisticaVociCedolinoProvider.ValoreVoce(riga, "X"));

            // ValoreCampo finds the field whatever the case of the name, turns a true flag into 1,
            // and gives null both for a field left unset and for a name that does not exist.
            var cedolino = new cedolini { OreLavorate = 160.5m, IdSindacato = 4, swConguaglio = true };
            Assert.Equal(160.5m, StatisticaVociCedolinoProvider.ValoreCampo(cedolino, "orelavorate"));
            Assert.Equal(4, StatisticaVociCedolinoProvider.ValoreCampo(cedolino, "IdSindacato"));
            Assert.Equal(1, StatisticaVociCedolinoProvider.ValoreCampo(cedolino, "swConguaglio"));
            Assert.Null(StatisticaVociCedolinoProvider.ValoreCampo(cedolino, "OreCig"));
            Assert.Null(StatisticaVociCedolinoProvider.ValoreCampo(cedolino, "NonEsiste"));
        }

        [Fact]
        public void Un_tabulato_salvato_si_rilegge_e_una_riga_tolta_rinumera_le_seguenti()
        {
            // The object is created without running its constructor, so only the members these
            // calls touch are usable.
            var model = (StatisticaVociCedolinoVVM)RuntimeHelpers.GetUninitializedObject(typeof(StatisticaVociCedolinoVVM));
            const string xml = "<?xml version=\"1.0\"?><Tabulato><Nome>Prova</Nome><TabulatoDettaglio>"
                + "<TabulatoDettaglio><Ordine>1</Ordine><Tipo>V</Tipo><IdRef>7</IdRef></TabulatoDettaglio>"
                + "<TabulatoDettaglio><Ordine>2</Ordine><Tipo>S</Tipo><IdRef>3</IdRef></TabulatoDettaglio>"
                + "<TabulatoDettaglio><Ordine>3</Ordine><Tipo>V</Tipo><IdRef>8</IdRef></TabulatoDettaglio>"
                + "</TabulatoDettaglio></Tabulato>";
            // The layout is stored as base64 of its XML in FileAllegato; the name comes from the
            // XML, the type from the Formule record.
            var tab = model.CaricaTabulato(new Formule { Tipo = "CDR", FileAllegato = Convert.ToBase64String(Encoding.ASCII.GetBytes(xml)) });
            Assert.Equal("Prova", tab.Nome);
            Assert.Equal("CDR", tab.Tipo);
            model.TabulatoCorrente = tab;
            // Removing the first line renumbers the remaining ones from 1, keeping their order.
            model.CancellaVoce(tab.TabulatoDettaglio[0]);
            Assert.Equal(new[] { (1, 3), (2, 8) }, tab.TabulatoDettaglio.Select(z => (z.Ordine, z.IdRef)));
            // The bookmark passed in is appended as a new "S" line with the next order, 3.
            model.PassaSegnalibro(new Segnalibri { Id = 4 });
            Assert.Equal((3, "S", 4), (tab.TabulatoDettaglio[2].Ordine, tab.TabulatoDettaglio[2].Tipo, tab.TabulatoDettaglio[2].IdRef));
        }
    }
}
