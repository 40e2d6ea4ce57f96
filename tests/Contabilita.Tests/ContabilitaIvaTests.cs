using System.Collections.ObjectModel;
using LibreriaContabilita;
using LibreriaContabilita.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// Builds the entries the VAT settlement and the VAT register read. Their VAT lines carry no VAT
    /// code, so no code is looked up in the database (a lookup happens only for a code).
    /// </summary>
    internal static class Registrazioni
    {
        public static Primanota Iva(string registro, string aggiornamento, DateTime competenza, params Primanotaiva[] righe)
        {
            var pn = new Primanota();
            pn.IdAzienda = 1;
            pn.IdAttivita = 2;
            pn.RegistroIva = registro;
            pn.AggiornamentoIva = aggiornamento;
            pn.SezionaleIVA = 1;
            pn.DataRegistrazione = competenza;
            pn.DataCompetenza = competenza;
            pn.ListaConti = new ObservableCollection<Primanotaconti>();
            pn.ListaIva = new ObservableCollection<Primanotaiva>(righe);
            return pn;
        }

        public static Primanotaiva Riga(decimal imponibile, decimal imposta, bool omaggio = false)
        {
            return new Primanotaiva { CodiceIva = "", Imponibile = imponibile, Imposta = imposta, swOmaggio = omaggio };
        }
    }

    /// <summary>
    /// The VAT totals of the settlement (LiquidazioneIva, DichiarazioneRedditi):
    /// MovimentiContabili.CalcoloTotaliIva sums the VAT lines by company, activity, year, month,
    /// register, section, code and gift flag, up to the end of the period.
    /// </summary>
    public class CalcoloTotaliIvaTests
    {
        private static readonly DateTime inizio = new DateTime(2024, 1, 1);
        private static readonly DateTime fine = new DateTime(2024, 3, 31);

        private static ObservableCollection<TotaliIva> Totali(int periodo, params Primanota[] registrazioni)
        {
            return MovimentiContabili.CalcoloTotaliIva(new ObservableCollection<Primanota>(registrazioni), periodo, inizio, fine);
        }

        [Fact]
        public void VenditeDelMeseENotaDiCredito()
        {
            var totali = Totali(3,
                Registrazioni.Iva("V", "+", new DateTime(2024, 3, 5), Registrazioni.Riga(1000m, 220m)),
                Registrazioni.Iva("V", "+", new DateTime(2024, 3, 20), Registrazioni.Riga(500m, 110m)),
                Registrazioni.Iva("V", "-", new DateTime(2024, 3, 25), Registrazioni.Riga(100m, 22m)));

            var totale = Assert.Single(totali);
            Assert.Equal("V", totale.Registro);
            Assert.Equal(2024, totale.Esercizio);
            Assert.Equal(3, totale.Mese);
            Assert.Equal(1, totale.Sezionale);
            Assert.Equal(1400m, totale.Imponibile);
            Assert.Equal(308m, totale.Imposta);
        }

        [Fact]
        public void UnTotalePerMeseRegistroEOmaggio()
        {
            var totali = Totali(3,
                Registrazioni.Iva("V", "+", new DateTime(2024, 2, 5), Registrazioni.Riga(1000m, 220m)),
                Registrazioni.Iva("V", "+", new DateTime(2024, 3, 5), Registrazioni.Riga(300m, 66m), Registrazioni.Riga(50m, 11m, omaggio: true)),
                Registrazioni.Iva("A", "+", new DateTime(2024, 3, 5), Registrazioni.Riga(200m, 44m)));

            Assert.Equal(4, totali.Count);
            // The year runs from its start: February is in, apart from March.
            Assert.Equal(1000m, totali.Single(x => x.Registro == "V" && x.Mese == 2).Imponibile);
            Assert.Equal(300m, totali.Single(x => x.Registro == "V" && x.Mese == 3 && x.swOmaggio == false).Imponibile);
            Assert.Equal(50m, totali.Single(x => x.Registro == "V" && x.Mese == 3 && x.swOmaggio == true).Imponibile);
            Assert.Equal(200m, totali.Single(x => x.Registro == "A").Imponibile);
        }

        [Theory]
        // No VAT register, no VAT update or "N", or after the end of the period: not counted.
        [InlineData("", "+", 3)]
        [InlineData("V", null, 3)]
        [InlineData("V", "N", 3)]
        [InlineData("V", "+", 4)]
        public void RegistrazioniEscluse(string registro, string aggiornamento, int mese)
        {
            Assert.Empty(Totali(3, Registrazioni.Iva(registro, aggiornamento, new DateTime(2024, mese, 10), Registrazioni.Riga(100m, 22m))));
        }

        [Fact]
        public void IvaDifferitaSoloNelPeriodoAnnuale()
        {
            var differita = Registrazioni.Iva("V", "+", new DateTime(2024, 2, 10), Registrazioni.Riga(100m, 22m));
            differita.swIvaDifferita = true;

            Assert.Empty(Totali(3, differita));
            // Period 13 (the year) counts it, in month 12.
            var totale = Assert.Single(Totali(13, differita));
            Assert.Equal(12, totale.Mese);
            Assert.Equal(100m, totale.Imponibile);
        }

        [Fact]
        public void SenzaCompetenzaValeLaDataDiRegistrazione()
        {
            var pn = Registrazioni.Iva("V", "+", new DateTime(2024, 2, 10), Registrazioni.Riga(100m, 22m));
            pn.DataCompetenza = null;

            var totale = Assert.Single(Totali(3, pn));
            Assert.Equal(2, totale.Mese);
            Assert.Equal(new DateTime(2024, 2, 10), pn.DataCompetenza);
        }

        [Fact]
        public void ParteIndetraibile()
        {
            var riga = Registrazioni.Riga(1000m, 220m);
            riga.IndetraibilitaIva = 40m;

            var totale = Assert.Single(Totali(3, Registrazioni.Iva("A", "+", new DateTime(2024, 3, 1), riga)));
            Assert.Equal(400m, totale.ImponibileIndetraibile);
            Assert.Equal(88m, totale.ImpostaIndetraibile);
        }

        [Fact]
        public void SenzaSezionaleNonSiTotalizza()
        {
            var pn = Registrazioni.Iva("V", "+", new DateTime(2024, 3, 1), Registrazioni.Riga(100m, 22m));
            pn.SezionaleIVA = null;

            Assert.Throws<InvalidOperationException>(() => Totali(3, pn));
        }
    }

    /// <summary>
    /// The split-payment VAT of a sale (the entry screen): only the sales register has it.
    /// </summary>
    public class CalcoloIvaSplitTests
    {
        [Fact]
        public void FuoriDalRegistroVenditeNessunoSplit()
        {
            var pn = Registrazioni.Iva("A", "+", new DateTime(2024, 3, 1), Registrazioni.Riga(100m, 22m));
            pn.ListaIva[0].CodiceIva = "22S";

            Assert.Equal(0m, MovimentiContabili.CalcoloIvaSplit(pn, new Causalicontabili { RegistroIVA = "A" }));
        }

        [Fact]
        public void RigheSenzaCodiceSaltate()
        {
            var pn = Registrazioni.Iva("V", "+", new DateTime(2024, 3, 1), new Primanotaiva { Imponibile = 100m, Imposta = 22m });

            Assert.Equal(0m, MovimentiContabili.CalcoloIvaSplit(pn, new Causalicontabili { RegistroIVA = "V" }));
        }
    }

    /// <summary>
    /// The intra-community entries (VAT register, settlement): MovimentiContabili.PNCee adds to the
    /// list a copy of each entry with a CEE protocol, marked as the CEE registration, with its VAT
    /// lines.
    /// </summary>
    public class PNCeeTests
    {
        [Fact]
        public void CopiaDelleRegistrazioniCee()
        {
            var nazionale = Registrazioni.Iva("A", "+", new DateTime(2024, 3, 1), Registrazioni.Riga(100m, 22m));
            var cee = Registrazioni.Iva("A", "+", new DateTime(2024, 3, 2), Registrazioni.Riga(500m, 110m));
            cee.Id = 9;
            cee.ProtocolloCEEIva = 4;
            var lista = new ObservableCollection<Primanota> { nazionale, cee };

            var risultato = MovimentiContabili.PNCee(lista);

            Assert.Same(lista, risultato);
            Assert.Equal(3, risultato.Count);
            var copia = risultato[2];
            Assert.NotSame(cee, copia);
            Assert.True(copia.swRegistrazioneCEE);
            Assert.Equal(9, copia.Id);
            Assert.Equal(4, copia.ProtocolloCEEIva);
            Assert.Same(cee.ListaIva[0], Assert.Single(copia.ListaIva));
            Assert.Null(cee.swRegistrazioneCEE);
        }
    }

    /// <summary>
    /// The description of an entry or a journal line that a reason composes
    /// (MovimentiContabili.CalcoloDescrizione: the entry screen, the closing of the year).
    /// </summary>
    public class CalcoloDescrizioneTests
    {
        private static Primanota Registrazione()
        {
            var pn = new Primanota();
            pn.DataRegistrazione = new DateTime(2024, 3, 1);
            pn.DataDocumento = new DateTime(2024, 2, 28);
            pn.NumeroDocumento = " 123 ";
            return pn;
        }

        [Fact]
        public void DescrizioneVariabileDellaCausale()
        {
            string descrizione = MovimentiContabili.CalcoloDescrizione(Registrazione(), "Rossi Srl", null, "V", null, "Fatt.", "ND", "del", "DD");

            Assert.Equal("Fatt. 123 del " + new DateTime(2024, 2, 28).ToShortDateString(), descrizione);
        }

        [Theory]
        [InlineData("RS", "Fatt. Rossi Srl")]
        [InlineData("ND", "Fatt. 123")]
        [InlineData("XX", "Fatt.")]
        public void CampiDellaDescrizione(string campo, string attesa)
        {
            Assert.Equal(attesa, MovimentiContabili.CalcoloDescrizione(Registrazione(), " Rossi Srl ", null, "V", null, "Fatt.", campo, null, null));
        }

        [Fact]
        public void DateDiRegistrazioneEDocumento()
        {
            var pn = Registrazione();
            Assert.Equal("Reg. " + pn.DataRegistrazione.ToShortDateString(), MovimentiContabili.CalcoloDescrizione(pn, null, null, "V", null, "Reg.", "DR", null, null));

            // No document date: nothing is added.
            pn.DataDocumento = null;
            Assert.Equal("Doc.", MovimentiContabili.CalcoloDescrizione(pn, null, null, "V", null, "Doc.", "DD", null, null));
        }

        [Theory]
        // A description given by hand always wins.
        [InlineData("Mia descrizione", "V", "Mia descrizione")]
        // "F": the reason's fixed description.
        [InlineData(null, "F", "Incasso fattura")]
        // "M": left to the user.
        [InlineData(null, "M", null)]
        public void DescrizioneDataOFissa(string data, string tipo, string attesa)
        {
            Assert.Equal(attesa, MovimentiContabili.CalcoloDescrizione(Registrazione(), "Rossi Srl", data, tipo, "Incasso fattura", "Fatt.", "ND", null, null));
        }
    }
}
