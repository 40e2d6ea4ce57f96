/*
 * Tests the periodic VAT communication's view model, built without its constructor, by setting the
 * settlement being edited and the list of monthly settlements, then calling its methods: public
 * ones directly, non-public ones by reflection. ctrIvaPeriodica fills the due, credit and payable
 * fields of the edited settlement in place and sets swAggiorna to say whether it may be saved.
 * RicalcoloCI rewrites the annual row from the months in the list, while Calcolomesi,
 * CambioTrimestre and ctrMeseVuoto read the same list. The last test serializes the IVP supply
 * types with XmlSerializer and checks the result in the supply's namespace.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Xml.Linq;
using System.Xml.Serialization;
using IvaPeriodica.VVModel;
using LibreriaContabilita.Model;
using ModelloIvp = IvaPeriodica.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// The periodic VAT communication (IvaPeriodicaVVM): the check and recalculation behind
    /// Aggiorna and Controllo (ctrIvaPeriodica), the annual communication's recalculation
    /// (RicalcoloCI), the quarter's months and filing options that the print, the XML file and the
    /// commitment use, and the XML supply itself. The constructor reads the database, so the model
    /// is made without it.
    /// </summary>
    public class IvaPeriodicaTests
    {
        /// <summary>
        /// The edited settlement and the months are separate inputs; a test that needs the edited
        /// row among the months, as RicalcoloCI's does, passes it in both.
        /// </summary>
        private static IvaPeriodicaVVM Modello(Liquidazioneiva liquidazione = null, params Liquidazioneiva[] mesi)
        {
            var model = (IvaPeriodicaVVM)RuntimeHelpers.GetUninitializedObject(typeof(IvaPeriodicaVVM));
            model.LiquidazioneIva = liquidazione;
            // Always a list, empty when no months are given, so a method that scans it does not
            // meet null.
            model.ListaLiquidazioniIva = new ObservableCollection<Liquidazioneiva>(mesi);
            return model;
        }

        private static object Chiama(IvaPeriodicaVVM model, string metodo, params object[] argomenti)
        {
            return typeof(IvaPeriodicaVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);
        }

        [Fact]
        public void ControlloCalcolaIvaDovutaEDaVersare()
        {
            // A monthly settlement: VP6 due is 1000 − 300 = 700, and VP14 payable is 700 + 20
            // previous debt − 150 previous credit = 570.
            var liq = new Liquidazioneiva { Esercizio = 2023, Mese = 3, MeseLiquidazione = 3, VP4IvaEsigibile = 1000, VP5IvaDetratta = 300, VP7DebitoPeriodoPrecedente = 20, VP8CreditoPeriodoPrecedente = 150 };
            var model = Modello(liq);

            // The derived fields are written on the same object, so liq is read back after the
            // call.
            model.ctrIvaPeriodica();

            Assert.True(model.swAggiorna);
            Assert.Equal(700m, liq.VP6IvaDovuta);
            // The opposite field of each pair is left null, not zero.
            Assert.Null(liq.VP6IvaCredito);
            Assert.Equal(570m, liq.VP14IvaDaVersare);
            Assert.Null(liq.VP14IvaACredito);
        }

        [Fact]
        public void ControlloCreditoPeriodoMancanteEQuintoTrimestre()
        {
            // More deducted than due, less the advance: a credit, without its sign.
            var credito = new Liquidazioneiva { Esercizio = 2023, Trimestre = 1, VP4IvaEsigibile = 100, VP5IvaDetratta = 400, VP13AccontoDovuto = 50 };
            // 100 − 400 = −300 gives VP6IvaCredito 300, and −300 less the advance of 50 gives
            // VP14IvaACredito 350.
            var model = Modello(credito);
            model.ctrIvaPeriodica();
            Assert.True(model.swAggiorna);
            Assert.Null(credito.VP6IvaDovuta);
            Assert.Equal(300m, credito.VP6IvaCredito);
            Assert.Null(credito.VP14IvaDaVersare);
            Assert.Equal(350m, credito.VP14IvaACredito);

            // Neither month nor quarter: refused.
            model.LiquidazioneIva = new Liquidazioneiva { Esercizio = 2023, VP4IvaEsigibile = 100 };
            // The check reads the current LiquidazioneIva on each call and sets swAggiorna again,
            // so the earlier true is replaced.
            model.ctrIvaPeriodica();
            Assert.False(model.swAggiorna);

            // The final quarter carries no tax credits, interest nor result.
            var finale = new Liquidazioneiva { Esercizio = 2023, Trimestre = 5, VP4IvaEsigibile = 500, VP11CreditiImposta = 10, VP12InteressiTrimestrali = 4 };
            // Quarter 5 is the final one: VP6 is still computed, but its tax credits and interest
            // are cleared even though set, and neither VP14 field is filled.
            model.LiquidazioneIva = finale;
            model.ctrIvaPeriodica();
            Assert.Equal(500m, finale.VP6IvaDovuta);
            Assert.Null(finale.VP11CreditiImposta);
            Assert.Null(finale.VP12InteressiTrimestrali);
            Assert.Null(finale.VP14IvaDaVersare);
            Assert.Null(finale.VP14IvaACredito);
        }

        [Fact]
        public void ControlloLimiteDebitoPrecedenteEdEventiPerAnno()
        {
            // A previous debt of 90 is carried from 2024 (limit 100), not before (limit 25.82).
            var prima = new Liquidazioneiva { Esercizio = 2023, Mese = 1, MeseLiquidazione = 1, VP4IvaEsigibile = 200, VP7DebitoPeriodoPrecedente = 90 };
            // In 2023 the debt of 90 is over the limit, so it is cleared on the row itself and
            // VP14 is just the 200 due.
            Modello(prima).ctrIvaPeriodica();
            Assert.Null(prima.VP7DebitoPeriodoPrecedente);
            Assert.Equal(200m, prima.VP14IvaDaVersare);

            var dopo = new Liquidazioneiva { Esercizio = 2024, Mese = 1, MeseLiquidazione = 1, VP4IvaEsigibile = 200, VP7DebitoPeriodoPrecedente = 90 };
            // From 2024 the same 90 is kept and added: 200 + 90 = 290.
            Modello(dopo).ctrIvaPeriodica();
            Assert.Equal(90m, dopo.VP7DebitoPeriodoPrecedente);
            Assert.Equal(290m, dopo.VP14IvaDaVersare);

            // Exceptional events code 2 is accepted from 2022 only.
            var model = Modello(new Liquidazioneiva { Esercizio = 2021, MeseLiquidazione = 1, EventiEccezionali = 2 });
            // The refused exceptional-events code leaves swAggiorna false; the same code in 2022
            // passes below.
            model.ctrIvaPeriodica();
            Assert.False(model.swAggiorna);
            model.LiquidazioneIva = new Liquidazioneiva { Esercizio = 2022, MeseLiquidazione = 1, EventiEccezionali = 2 };
            model.ctrIvaPeriodica();
            Assert.True(model.swAggiorna);
        }

        [Fact]
        public void RicalcoloCISommaIMesiSenzaLaLiquidazioneFinale()
        {
            // The annual row (month 14) starts with old totals of 999 that the recalculation must
            // overwrite.
            var annuale = new Liquidazioneiva { Esercizio = 2015, Mese = 14, cd11OperazioniAttive = 999, cd21OperazioniPassive = 999 };
            // Month 13 is left out of the sums: operations 1000 + 500 = 1500, purchases 400, VAT
            // 220 + 110 = 330. The annual row is in the list too, and its old values are not
            // added.
            var model = Modello(annuale,
                new Liquidazioneiva { Mese = 1, cd11OperazioniAttive = 1000, cd21OperazioniPassive = 400, cd4IvaEsigibile = 220 },
                new Liquidazioneiva { Mese = 2, cd11OperazioniAttive = 500, cd4IvaEsigibile = 110 },
                new Liquidazioneiva { Mese = 13, cd11OperazioniAttive = 1500, cd21OperazioniPassive = 400 },
                annuale);

            // Takes no arguments; it reads ListaLiquidazioniIva and writes to LiquidazioneIva.
            Chiama(model, "RicalcoloCI");

            Assert.Equal(1500m, annuale.cd11OperazioniAttive);
            Assert.Equal(400m, annuale.cd21OperazioniPassive);
            Assert.Equal(330m, annuale.cd4IvaEsigibile);
            // A field that no month sets comes out as zero, not null.
            Assert.Equal(0m, annuale.cd31OroArgentoImponibile);
        }

        [Fact]
        public void TrimestreDaIMesiELeScelteDellImpegno()
        {
            // June holds the commitment choices that quarter 2 takes over.
            var giugno = new Liquidazioneiva { Mese = 6, IdStudio = 7, ImpegnoTrasmettere = "C", DataImpegno = new DateTime(2024, 7, 10) };
            // April and June are in the list, September is not, so quarter 3 falls back to
            // defaults.
            var model = Modello(null, new Liquidazioneiva { Mese = 4 }, giugno);
            // The fallback expected below is the second entry, Id 3, not the first, whose Id is 0.
            model.ListaStudi = new ObservableCollection<ModelloIvp.Studio> { new ModelloIvp.Studio(), new ModelloIvp.Studio { Id = 3 }, new ModelloIvp.Studio { Id = 7 } };
            // Calcolomesi returns its two months through by-reference parameters; reflection
            // writes them back into this array, which is how they are read.
            object[] mesi = { 0, 0 };

            // Quarter 5 maps to months 10 to 12, the same months as the fourth quarter.
            model.TrimestreStampa = 5;
            typeof(IvaPeriodicaVVM).GetMethod("Calcolomesi", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, mesi);
            Assert.Equal(new object[] { 10, 12 }, mesi);

            // Quarter 2 reads its options from June.
            model.TrimestreStampa = 2;
            // With June in the list, the firm, the commitment choice and its date are copied from
            // it.
            Chiama(model, "CambioTrimestre");
            Assert.Equal(7, model.IdStudio);
            Assert.Equal("C", model.ImpegnoTrasmettere);
            Assert.Equal(new DateTime(2024, 7, 10), model.DataImpegno);

            // Quarter 3 has no September: the first firm, prepared by the intermediary, today.
            model.TrimestreStampa = 3;
            Chiama(model, "CambioTrimestre");
            // Without the quarter's last month the defaults are firm Id 3, choice S, supplier type
            // 10, today's date and swImpegnoDaIvaPeriodica set.
            Assert.Equal(3, model.IdStudio);
            Assert.Equal("S", model.ImpegnoTrasmettere);
            Assert.Equal("10", model.TipoFornitore);
            Assert.Equal(DateTime.Today, model.DataImpegno);
            Assert.True(model.swImpegnoDaIvaPeriodica);

            // A month with no amounts is left out of the print and the file, one with a result is not.
            Assert.True((bool)Chiama(model, "ctrMeseVuoto", new Liquidazioneiva { Mese = 4, VP2OperazioniAttive = 0 }));
            // One result amount is enough to keep a month; explicit zeros, as in April's line
            // above, still count as empty.
            Assert.False((bool)Chiama(model, "ctrMeseVuoto", new Liquidazioneiva { Mese = 5, VP14IvaACredito = 12 }));
        }

        [Fact]
        public void FileLiquidazioneScriveLaFornituraIvp()
        {
            // The supply's parts are used straight after construction, so the constructor creates
            // the header, the communication, its front page and the DatiContabili list.
            var fornitura = new ModelloIvp.Fornitura();
            fornitura.Intestazione.CodiceFornitura = ModelloIvp.Intestazione_IVP_TypeCodiceFornitura.IVP18;
            fornitura.Comunicazione.identificativo = "00001";
            fornitura.Comunicazione.Frontespizio.AnnoImposta = "2024";
            // Amounts here are plain strings and are written as given, comma included.
            fornitura.Comunicazione.DatiContabili.Add(new ModelloIvp.DatiContabili_IVP_TypeModulo { NumeroModulo = "1", Mese = "3", TotaleOperazioniAttive = "1234,50" });

            var testo = new StringWriter();
            new XmlSerializer(typeof(ModelloIvp.Fornitura)).Serialize(testo, fornitura);
            // Every element, root and children alike, is looked up in this namespace.
            XNamespace iv = "urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp";
            XElement radice = XElement.Parse(testo.ToString());

            Assert.Equal(iv + "Fornitura", radice.Name);
            Assert.Equal("IVP18", radice.Element(iv + "Intestazione").Element(iv + "CodiceFornitura").Value);
            XElement comunicazione = radice.Element(iv + "Comunicazione");
            // identificativo is read as an attribute with no namespace.
            Assert.Equal("00001", comunicazione.Attribute("identificativo").Value);
            XElement modulo = comunicazione.Element(iv + "DatiContabili").Element(iv + "Modulo");
            Assert.Equal("1", modulo.Element(iv + "NumeroModulo").Value);
            Assert.Equal("1234,50", modulo.Element(iv + "TotaleOperazioniAttive").Value);
            // Trimestre is never set on the module, so it must not be written.
            Assert.Null(modulo.Element(iv + "Trimestre"));
        }
    }
}
