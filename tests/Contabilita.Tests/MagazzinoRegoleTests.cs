/*
 * Checks the arithmetic and selection rules of the warehouse library with xUnit tests. Covered are
 * the weighted average cost, the running stock rules, line unit prices and coefficients, how an
 * article is read into a line, document totals, packages, excise litres, the last cost in letters,
 * the article filters and the commission early exits. Each test builds model objects in memory,
 * calls one static method of the library and checks either the returned value or the fields
 * written back onto the objects it passed. The letter-cost theory sets the current thread culture
 * to invariant first, because its expected strings use a dot as decimal separator.
 */
using System.Collections.ObjectModel;
using System.Globalization;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using AcciseMagazzino = LibreriaMagazzino.DataAccess.Accise;

namespace Contabilita.Tests
{
    /// <summary>
    /// Weighted average cost replayed from the opening stock (Prezzi.CalcoloCMP).
    /// </summary>
    public class CostoMedioPonderatoTests
    {
        /// <summary>
        /// Builds one movement row: the sign in EsistenzaQuantita ("+" load, "-" unload), the
        /// quantity, the row's total value and an optional row type.
        /// </summary>
        private static Movimentimagazzinofifo Mov(string esistenza, decimal quantita, decimal totale, string tiporigo = null)
            => new Movimentimagazzinofifo { EsistenzaQuantita = esistenza, Quantita = quantita, Totale = totale, TipoRigo = tiporigo };

        [Fact]
        public void CarichiEScarichiDallEsistenzaIniziale()
        {
            // 10 at 4.00, load 10 for 60 (20 for 100, 5.00), unload 5 at 5.00 (15 for 75),
            // load 3 for 20: 18 for 95, 5.277... on two decimals.
            var iniziale = new GiacenzeCalcolo { InizialeQuantita = 10, InizialeValore = 40 };
            var movimenti = new ObservableCollection<Movimentimagazzinofifo>
            {
                Mov("+", 10, 60), Mov("-", 5, 0), Mov("+", 3, 20),
            };
            // The unload row carries a total of 0 yet takes 25 out of the value, so 5.28 holds
            // only if unloads are valued at the running average. The last argument is the number
            // of decimals.
            Assert.Equal(5.28m, Prezzi.CalcoloCMP(movimenti, iniziale, 2));
        }

        [Fact]
        public void EsistenzaInizialeSenzaValoreNonConta()
        {
            // Opening quantity with no value is left out: the average starts from the load alone.
            var iniziale = new GiacenzeCalcolo { InizialeQuantita = 10, InizialeValore = 0 };
            var movimenti = new ObservableCollection<Movimentimagazzinofifo> { Mov("+", 4, 20) };
            // Had the 10 opening units counted at zero value, the average would be 20 / 14 = 1.43
            // instead of 5.
            Assert.Equal(5m, Prezzi.CalcoloCMP(movimenti, iniziale, 2));
        }

        [Fact]
        public void RigaDiResoInverteIlCarico()
        {
            // A returned load ("R") takes 2 units and 10.00 out: 8 for 30, 3.75.
            var iniziale = new GiacenzeCalcolo { InizialeQuantita = 10, InizialeValore = 40 };
            var movimenti = new ObservableCollection<Movimentimagazzinofifo> { Mov("+", 2, 10, "R") };
            // The same row without "R" would add instead: 12 for 50, which is 4.17.
            Assert.Equal(3.75m, Prezzi.CalcoloCMP(movimenti, iniziale, 2));
        }

        [Fact]
        public void EsistenzaNegativaRicominciaDaZero()
        {
            // Unloading from an empty stock goes below zero and resets: the next load alone
            // makes the average.
            var movimenti = new ObservableCollection<Movimentimagazzinofifo> { Mov("-", 5, 0), Mov("+", 2, 14) };
            // A default GiacenzeCalcolo is a zero opening stock. Without the reset the quantity
            // would end at 5 below zero minus 2, that is -3 for a value of 14, and the average
            // would be negative.
            Assert.Equal(7m, Prezzi.CalcoloCMP(movimenti, new GiacenzeCalcolo(), 2));
        }

        [Fact]
        public void SenzaCifreDecimaliCinque()
        {
            var iniziale = new GiacenzeCalcolo { InizialeQuantita = 3, InizialeValore = 10 };
            // With no decimal count the result is 10 / 3 cut to five decimals.
            Assert.Equal(3.33333m, Prezzi.CalcoloCMP(new ObservableCollection<Movimentimagazzinofifo>(), iniziale, null));
        }
    }

    /// <summary>
    /// The rule characters of a document type applied to the running stock totals.
    /// </summary>
    public class RegoleGiacenzeTests
    {
        /// <summary>
        /// Running total 10 and movement 3: "+" adds (13), "-" subtracts (7), "0" zeroes, "S"
        /// replaces the total with the movement (3), and an empty rule leaves 10.
        /// </summary>
        [Theory]
        [InlineData("+", 13)]
        [InlineData("-", 7)]
        [InlineData("0", 0)]
        [InlineData("S", 3)]
        [InlineData("", 10)]
        public void RegolaQuantita(string regola, decimal atteso)
        {
            Assert.Equal(atteso, Giacenze.AggiornaGiacenzeQuantita(10, 3, regola));
        }

        /// <summary>
        /// The same rule characters on values, with total 100 and movement 50.5: 150.5, 49.5, 0 and
        /// 50.5.
        /// </summary>
        [Theory]
        [InlineData("+", 150.5)]
        [InlineData("-", 49.5)]
        [InlineData("0", 0)]
        [InlineData("S", 50.5)]
        public void RegolaValore(string regola, decimal atteso)
        {
            Assert.Equal(atteso, Giacenze.AggiornaGiacenzeValore(100, 50.5m, regola));
        }

        [Fact]
        public void SenzaMovimentoNienteCambia()
        {
            // A row with no quantity or value leaves the total alone, even under the reset rule.
            Assert.Equal(10m, Giacenze.AggiornaGiacenzeQuantita(10, null, "0"));
            // A null movement is checked under "0", the one rule that would otherwise change any
            // total to zero.
            Assert.Equal(100m, Giacenze.AggiornaGiacenzeValore(100, null, "0"));
        }
    }

    /// <summary>
    /// Unit price of a document line from the price typed for its unit of measure.
    /// </summary>
    public class PrezzoUnitarioRigaTests
    {
        /// <summary>
        /// Net prices on 2 decimals and gross prices on 3, so the two results of one division can
        /// be told apart.
        /// </summary>
        private static Dgmagazzino Dgm() => new Dgmagazzino { CifreDecimaliPrezzo = 2, CifreDecimaliPrezzoIvato = 3 };

        [Fact]
        public void PrezzoDellaConfezioneDivisoPerIlCoefficiente()
        {
            var riga = new Movimentimagazzinoarticoli { PrezzoUnitarioImputato = 24m, CoefficienteCaricoScarico = 12 };
            // The typed price is for a package of 12 units, so 24 / 12 = 2. An empty article and
            // an empty document are enough for the division.
            MovimentiMagazzino.CalcoloPrezzoUnitario(riga, new Articoli(), new Documentimagazzino(), Dgm());
            Assert.Equal(2m, riga.PrezzoUnitario);
            // The gross unit price is expected to come out of the same division here.
            Assert.Equal(2m, riga.PrezzoUnitarioIvato);
        }

        [Fact]
        public void PrezzoAPezziNonSiDivide()
        {
            var riga = new Movimentimagazzinoarticoli { PrezzoUnitarioImputato = 24m, CoefficienteCaricoScarico = 12 };
            // An article priced by the piece keeps the typed 24 and ignores the coefficient.
            MovimentiMagazzino.CalcoloPrezzoUnitario(riga, new Articoli { swPrezzoPezzi = true }, new Documentimagazzino(), Dgm());
            Assert.Equal(24m, riga.PrezzoUnitario);
        }

        [Fact]
        public void NettoEIvatoSuCifreProprie()
        {
            // 10 / 3: the net price on the price digits, the gross one on its own.
            var riga = new Movimentimagazzinoarticoli { PrezzoUnitarioImputato = 10m, CoefficienteCaricoScarico = 3 };
            // A null article is accepted: without an article the coefficient still divides the
            // price.
            MovimentiMagazzino.CalcoloPrezzoUnitario(riga, null, new Documentimagazzino(), Dgm());
            Assert.Equal(3.33m, riga.PrezzoUnitario);
            Assert.Equal(3.333m, riga.PrezzoUnitarioIvato);
        }

        [Fact]
        public void SenzaPrezzoNessunUnitario()
        {
            var riga = new Movimentimagazzinoarticoli { CoefficienteCaricoScarico = 12 };
            MovimentiMagazzino.CalcoloPrezzoUnitario(riga, null, new Documentimagazzino(), Dgm());
            Assert.Null(riga.PrezzoUnitario);
            // With no typed price the net unit price stays null while the gross one is set to 0.
            Assert.Equal(0m, riga.PrezzoUnitarioIvato);
        }
    }

    /// <summary>
    /// Load and unload coefficient of a line from the article's units of measure.
    /// </summary>
    public class CoefficienteUnitaMisuraTests
    {
        /// <summary>
        /// One unit of measure, id 2, with load coefficient 12 and unload coefficient 6. The
        /// article capacity of 0.75 is checked as copied onto the line. tipocarico sets that unit's
        /// load type.
        /// </summary>
        private static Articoli Articolo(string tipocarico = null) => new Articoli
        {
            UtfCapacita = 0.75m,
            ListaUnitaMisure = new ObservableCollection<Articoliunitamisure>
            {
                new Articoliunitamisure { Id = 5, IdUnitaMisure = 2, CoefficienteCarico = 12, CoefficienteScarico = 6, TipoCarico = tipocarico, TipoMisura = "PERSONAL" },
            },
        };

        [Theory]
        [InlineData("+", 12)]
        [InlineData("-", 6)]
        public void CaricoEScaricoPrendonoIlProprio(string esistenza, decimal atteso)
        {
            var riga = new Movimentimagazzinoarticoli { IdUnitaMisura = 2 };
            bool swcoefficiente = false, swmisura = false;
            // The document sign picks the coefficient: "+" takes CoefficienteCarico, "-" takes
            // CoefficienteScarico. Both flags come back set to true.
            MovimentiMagazzino.coefficienteUnitaMisura(Articolo(), new Documentimagazzino { EsistenzaQuantita = esistenza }, riga, ref swcoefficiente, ref swmisura);
            Assert.Equal(atteso, riga.CoefficienteCaricoScarico);
            Assert.True(swcoefficiente);
            Assert.True(swmisura);
            Assert.Equal(0.75m, riga.utifCapacita);
        }

        [Fact]
        public void RigaGiaSalvataTieneIlSuo()
        {
            // A non-zero Id marks a stored line, and its coefficient of 4 is not replaced by the
            // unit's 12.
            var riga = new Movimentimagazzinoarticoli { Id = 9, IdUnitaMisura = 2, CoefficienteCaricoScarico = 4 };
            bool swcoefficiente = false, swmisura = false;
            MovimentiMagazzino.coefficienteUnitaMisura(Articolo(), new Documentimagazzino { EsistenzaQuantita = "+" }, riga, ref swcoefficiente, ref swmisura);
            Assert.Equal(4m, riga.CoefficienteCaricoScarico);
        }

        [Fact]
        public void CaricoAPezziSenzaCoefficiente()
        {
            var riga = new Movimentimagazzinoarticoli { IdUnitaMisura = 2 };
            // The flag starts true. With load type "P" on a load, the coefficient is left null and
            // the flag is turned off.
            bool swcoefficiente = true, swmisura = false;
            MovimentiMagazzino.coefficienteUnitaMisura(Articolo("P"), new Documentimagazzino { EsistenzaQuantita = "+" }, riga, ref swcoefficiente, ref swmisura);
            Assert.Null(riga.CoefficienteCaricoScarico);
            Assert.False(swcoefficiente);
        }

        [Theory]
        [InlineData("INV")]
        [InlineData("NC")]
        public void InventarioENotaCreditoSenzaCoefficiente(string tipodocumento)
        {
            var riga = new Movimentimagazzinoarticoli { IdUnitaMisura = 2 };
            bool swcoefficiente = false, swmisura = false;
            // INV and NC documents get no coefficient even on a load that would otherwise take 12.
            MovimentiMagazzino.coefficienteUnitaMisura(Articolo(), new Documentimagazzino { EsistenzaQuantita = "+", TipoDocumento = tipodocumento }, riga, ref swcoefficiente, ref swmisura);
            Assert.Null(riga.CoefficienteCaricoScarico);
        }

        [Fact]
        public void UnitaNonTrovataUsaQuellaDellArticolo()
        {
            // The line's unit is not among the article's: the only one registered is taken.
            var riga = new Movimentimagazzinoarticoli { IdUnitaMisura = 7 };
            bool swcoefficiente = false, swmisura = false;
            MovimentiMagazzino.coefficienteUnitaMisura(Articolo(), new Documentimagazzino { EsistenzaQuantita = "-" }, riga, ref swcoefficiente, ref swmisura);
            // Unit 7 is not among the article's units, yet the unload coefficient 6 of unit 2 is
            // applied.
            Assert.Equal(6m, riga.CoefficienteCaricoScarico);
        }
    }

    /// <summary>
    /// An article read into a document line: unit, coefficient, VAT code and ledger account
    /// (MovimentiMagazzino.LeggiArticolo).
    /// </summary>
    public class LetturaArticoloRigaTests
    {
        /// <summary>
        /// Unit 2 with coefficients 12 and 6, VAT code "22", sales account 100 and purchase account
        /// 200.
        /// </summary>
        private static Articoli Articolo() => new Articoli
        {
            IdUnitaMisura = 2,
            CodiceIva = "22",
            IdSottocontoVendita = 100,
            IdSottocontoAcquisti = 200,
            ListaUnitaMisure = new ObservableCollection<Articoliunitamisure>
            {
                new Articoliunitamisure { Id = 5, IdUnitaMisure = 2, CoefficienteCarico = 12, CoefficienteScarico = 6 },
            },
        };

        [Fact]
        public void RigaNuovaPrendeUnitaCoefficienteEIva()
        {
            var riga = new Movimentimagazzinoarticoli();
            // TipoRichiesta "C" selects the sales account and the "-" sign selects the unload
            // coefficient. The empty line takes the article's unit and VAT code.
            MovimentiMagazzino.LeggiArticolo(new Movimentimagazzino(), riga, Articolo(), new Documentimagazzino { TipoRichiesta = "C", EsistenzaQuantita = "-" }, false, false);
            Assert.Equal(2, riga.IdUnitaMisura);
            Assert.Equal(6m, riga.CoefficienteCaricoScarico);
            Assert.Equal("22", riga.CodiceIva);
            Assert.Equal(100, riga.IdSottoconto);
        }

        [Fact]
        public void AcquistoSulContoAcquisti()
        {
            var riga = new Movimentimagazzinoarticoli();
            // TipoRichiesta "F" selects the purchase account 200 instead of the sales account 100.
            MovimentiMagazzino.LeggiArticolo(new Movimentimagazzino(), riga, Articolo(), new Documentimagazzino { TipoRichiesta = "F" }, null);
            Assert.Equal(200, riga.IdSottoconto);
        }

        [Fact]
        public void EsenzioneSenzaPlafondSostituisceLIva()
        {
            var riga = new Movimentimagazzinoarticoli();
            // The header's exemption code replaces the article's "22" on a line with no VAT code
            // yet.
            MovimentiMagazzino.LeggiArticolo(new Movimentimagazzino { EsenzioneIva = "N3" }, riga, Articolo(), new Documentimagazzino { TipoRichiesta = "C" }, null);
            Assert.Equal("N3", riga.CodiceIva);
        }

        [Fact]
        public void IvaGiaSullaRigaResta()
        {
            var riga = new Movimentimagazzinoarticoli { CodiceIva = "10" };
            // The line already holds "10", so neither the exemption nor the article's code is
            // applied.
            MovimentiMagazzino.LeggiArticolo(new Movimentimagazzino { EsenzioneIva = "N3" }, riga, Articolo(), new Documentimagazzino { TipoRichiesta = "C" }, null);
            Assert.Equal("10", riga.CodiceIva);
        }
    }

    /// <summary>
    /// Document totals from the account and VAT summaries, and the amount to pay.
    /// </summary>
    public class TotaliDocumentoMagazzinoTests
    {
        /// <summary>
        /// One account-summary row with its row type, amount and discount. The discount defaults to
        /// 0.
        /// </summary>
        private static Movimentimagazzinoconti Conto(string tipo, decimal importo, decimal sconto = 0)
            => new Movimentimagazzinoconti { TipoRigoConti = tipo, Importo = importo, Sconto = sconto };

        [Fact]
        public void TotaliDalRiepilogoIva()
        {
            // A plain row of 100 with discount 10, then rows of type "A", "O" and "V". Only "A"
            // changes the amount: 100 - 30 = 70.
            var movimento = new Movimentimagazzino
            {
                ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>
                {
                    Conto(null, 100, 10), Conto("A", 30), Conto("O", 20, 2), Conto("V", 5),
                },
                ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>
                {
                    new Movimentimagazzinoiva { Imponibile = 70, Imposta = 15.40m },
                    new Movimentimagazzinoiva { Imponibile = 0, Imposta = 4.40m },
                },
            };
            MovimentiMagazzino.CalcoloTotaliDocumento(movimento);
            Assert.Equal(70m, movimento.TotaleImponibile);
            Assert.Equal(19.80m, movimento.TotaleImposta);
            // Document total is taxable plus tax from the VAT summary: 70 + 19.80 = 89.80. The
            // account rows do not enter it.
            Assert.Equal(89.80m, movimento.TotaleDocumento);
            // Gift and VAT-only rows stay out of the amount, advances come off it; the discount
            // counts every row.
            Assert.Equal(70m, movimento.TotaleImporto);
            // Discounts of every row: 10 + 0 + 2 + 0 = 12.
            Assert.Equal(12m, movimento.TotaleSconto);
        }

        [Fact]
        public void NettoAPagareTogliePagatoERitenute()
        {
            var movimento = new Movimentimagazzino
            {
                TotaleDocumento = 1220,
                ScontoCassa = 20,
                RitenutaAcconto = 100,
                Enasarco = 30,
                ImportoIncasso01 = 50,
                // A split amount left from an earlier pass is recomputed, not taken off again.
                ImportoSplit = 40,
                ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>(),
            };
            MovimentiMagazzino.CalcoloNettoPagare(movimento);
            Assert.Equal(0m, movimento.ImportoSplit);
            // 1220 - 20 cash discount - 100 withholding - 30 Enasarco - 50 already collected =
            // 1020. With no VAT rows the split amount is 0.
            Assert.Equal(1020m, movimento.NettoPagare);
        }

        [Fact]
        public void ReverseChargeIntracomunitarioSommaTuttaLImposta()
        {
            var movimento = new Movimentimagazzino
            {
                ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>
                {
                    new Movimentimagazzinoiva { Imposta = 22 }, new Movimentimagazzinoiva { Imposta = 10 },
                },
            };
            // With the first flag true the imposta of every VAT row is summed: 22 + 10 = 32. With
            // both flags false the figure is cleared to null.
            MovimentiMagazzino.CalcoloReverseCee(movimento, true, false);
            Assert.Equal(32m, movimento.ImportoReverseCee);
            MovimentiMagazzino.CalcoloReverseCee(movimento, false, false);
            Assert.Null(movimento.ImportoReverseCee);
        }

        [Fact]
        public void SenzaRigheIvaNessunReverseCharge()
        {
            var movimento = new Movimentimagazzino { ImportoReverseCee = 5, ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>() };
            // An empty VAT summary clears an earlier value of 5 even with both flags set.
            MovimentiMagazzino.CalcoloReverseCee(movimento, true, true);
            Assert.Null(movimento.ImportoReverseCee);
        }
    }

    /// <summary>
    /// Packages, weight and volume of a delivery note (MovimentiMagazzino.CalcoloColli).
    /// </summary>
    public class ColliDocumentoTests
    {
        /// <summary>
        /// Starts with 7 packages and weight 12 typed in, to show when they are kept or replaced.
        /// </summary>
        private static Movimentimagazzino Documento() => new Movimentimagazzino
        {
            NumeroColli = 7,
            Peso = 12,
            ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>
            {
                // Package rows count their quantity, truncated: 2.4 + 3 = 5; a plain text row
                // counts nothing.
                new Movimentimagazzinoarticoli { TipoRigo = "E", Quantita = 2.4m },
                new Movimentimagazzinoarticoli { TipoRigo = "E", Quantita = 3 },
                new Movimentimagazzinoarticoli { Quantita = 8 },
            },
        };

        [Fact]
        public void RicalcoloSovrascrive()
        {
            var documento = Documento();
            MovimentiMagazzino.CalcoloColli(documento, true);
            Assert.Equal(5, documento.NumeroColli);
            // Weight is recomputed to 0, as no row here carries a weight.
            Assert.Equal(0m, documento.Peso);
        }

        [Fact]
        public void SenzaRicalcoloRestanoIValoriScritti()
        {
            var documento = Documento();
            MovimentiMagazzino.CalcoloColli(documento, false);
            Assert.Equal(7, documento.NumeroColli);
            Assert.Equal(12m, documento.Peso);
            documento.NumeroColli = null;
            MovimentiMagazzino.CalcoloColli(documento, false);
            // Without recalculation only an empty package count is filled in; the weight stays at
            // 12.
            Assert.Equal(5, documento.NumeroColli);
        }
    }

    /// <summary>
    /// Excise figures of a spirits line: anhydrous and hydrated litres, excise amount.
    /// </summary>
    public class AcciseRigaTests
    {
        /// <summary>
        /// Excise figures on 3 decimals.
        /// </summary>
        private static Dgmagazzino Dgm() => new Dgmagazzino { CifreDecimaliValoriAccise = 3 };

        [Fact]
        public void LitriAnidriEIdrati()
        {
            // 12 bottles of 0.70 l at 40%: 0.28 × 12 = 3.36 anhydrous, 8.40 hydrated.
            var riga = new Movimentimagazzinoarticoli { Quantita = 12, utifCapacita = 0.70m, utifGrado01 = 40 };
            var documento = new Documentimagazzino { TipoRichiesta = "C" };
            Assert.Equal(3.36m, AcciseMagazzino.clcLitriAnidri(null, riga, new Articoli(), documento, Dgm()));
            // The first argument of clcLitriAnidri is null, and TipoRichiesta "C" marks a sale.
            Assert.Equal(8.4m, AcciseMagazzino.clcLitriIdrati(riga, new Articoli(), documento, Dgm()));
        }

        [Fact]
        public void SecondaGradazioneSiAggiunge()
        {
            // 0.70 l at 10% more: 0.07 × 12 = 0.84, so 3.36 + 0.84.
            var riga = new Movimentimagazzinoarticoli { Quantita = 12, utifCapacita = 0.70m, utifGrado01 = 40, utifGrado02 = 10 };
            // The two strengths add up to 50%: 0.70 × 0.50 × 12 = 4.2.
            Assert.Equal(4.2m, AcciseMagazzino.clcLitriAnidri(null, riga, new Articoli(), new Documentimagazzino(), Dgm()));
        }

        [Fact]
        public void SenzaCapacitaNessunLitro()
        {
            var riga = new Movimentimagazzinoarticoli { Quantita = 12, utifGrado01 = 40 };
            // A missing capacity gives null rather than 0 for both the anhydrous and the hydrated
            // litres.
            Assert.Null(AcciseMagazzino.clcLitriAnidri(null, riga, new Articoli(), new Documentimagazzino(), Dgm()));
            Assert.Null(AcciseMagazzino.clcLitriIdrati(riga, new Articoli(), new Documentimagazzino(), Dgm()));
        }

        [Fact]
        public void AcciseSulValoreUnitarioPerQuantita()
        {
            var riga = new Movimentimagazzinoarticoli { Quantita = 12, utifValoreUnitarioAccise = 289.9456m };
            // 12 × 289.9456 = 3479.3472, and the expected figure is that value rounded to two
            // decimals, 3479.35.
            Assert.Equal(3479.35m, AcciseMagazzino.CalcoloAccise(riga, new Articoli(), "F"));
        }
    }

    /// <summary>
    /// The last cost shown in letters, by the configured kind of cost (VarieMagazzino.CodificaCostoUltimo).
    /// </summary>
    public class CodificaCostoUltimoTests
    {
        [Theory]
        // Last cost: zero this year, so last year's 12.50.
        [InlineData("U", "BC.FA")]
        // Minimum revenue on that cost: 20% margin on 12.50 is 15.63.
        [InlineData("R", "BF.GD")]
        // Weighted average.
        [InlineData("C", "D.CF")]
        // Any other kind: nothing to show.
        [InlineData("X", "A")]
        public void CostoSecondoIlTipo(string tipo, string atteso)
        {
            // The encoded strings keep the culture's decimal separator, so the invariant dot is
            // set before encoding.
            CultureInfo.CurrentCulture = CultureInfo.InvariantCulture;
            // Each digit becomes the letter at its position in the key: 0 is A, 1 is B and so on,
            // so 12.50 reads BC.FA.
            var dgm = new Dgmagazzino { CifreDecimaliPrezzo = 2, CodificaCostoUltimo = "ABCDEFGHIJ", TipoCostoUltimoVisualizzato = tipo };
            var giacenze = new GiacenzeCalcolo { CostoUltimo = 0, CostoUltimoAnnoPrecedente = 12.50m, Cmp = 3.25m };
            // 20 is the margin used by "R": 12.50 with a 25% markup is 15.625, rounded to 15.63,
            // which gives BF.GD. "C" encodes Cmp 3.25 as D.CF, and "X" encodes 0 as A.
            Assert.Equal(atteso, VarieMagazzino.CodificaCostoUltimo(dgm, giacenze, 20m, 1, 1, DateTime.Today, dgm));
        }
    }

    /// <summary>
    /// The article filters of the search windows (VarieMagazzino.CercaArticoliFiltro).
    /// </summary>
    public class FiltroArticoliTests
    {
        /// <summary>
        /// A tree of groups: 1 is a root, 2 is under 1, 3 is under 2, and 4 is a separate root.
        /// </summary>
        private static readonly ObservableCollection<GruppiMerceologici> Gruppi = new()
        {
            new GruppiMerceologici { Id = 1 },
            new GruppiMerceologici { Id = 2, IdParent = 1 },
            new GruppiMerceologici { Id = 3, IdParent = 2 },
            new GruppiMerceologici { Id = 4 },
        };

        /// <summary>
        /// Only the group, the end-of-use date and the hotel type vary; every other article value
        /// passed to the filter is null.
        /// </summary>
        private static bool Passa(FiltriArticoli filtri, int? idgruppo = null, DateTime? fineutilizzo = null, string tipohotel = null)
            => VarieMagazzino.CercaArticoliFiltro(filtri, Gruppi, null, null, null, idgruppo, null, null, null, fineutilizzo, null, tipohotel);

        [Theory]
        [InlineData(1, true)]
        // A group under the filter's group, two levels down.
        [InlineData(3, true)]
        // Another root.
        [InlineData(4, false)]
        // No group at all.
        [InlineData(null, false)]
        public void GruppoComprendeISottogruppi(int? idgruppo, bool atteso)
        {
            // Group 3 reaches 1 through 2, so matching walks the IdParent chain through the shared
            // list.
            Assert.Equal(atteso, Passa(new FiltriArticoli { IdGruppoMerceologico = 1 }, idgruppo));
        }

        [Fact]
        public void FineUtilizzoFinoAllaDataEsclude()
        {
            var filtri = new FiltriArticoli { DataFineUtilizzo = new DateTime(2024, 6, 30) };
            // A date equal to the filter date is excluded, so the comparison includes the day
            // itself.
            Assert.False(Passa(filtri, fineutilizzo: new DateTime(2024, 6, 30)));
            Assert.True(Passa(filtri, fineutilizzo: new DateTime(2024, 7, 1)));
            // An article with no end-of-use date passes a date filter.
            Assert.True(Passa(filtri));
        }

        [Fact]
        public void TipoHotel()
        {
            // "M" keeps the articles with no hotel type, "S" only the "S" ones.
            Assert.True(Passa(new FiltriArticoli { TipoArticoloHotel = "M" }));
            Assert.False(Passa(new FiltriArticoli { TipoArticoloHotel = "M" }, tipohotel: "S"));
            Assert.False(Passa(new FiltriArticoli { TipoArticoloHotel = "S" }));
            Assert.True(Passa(new FiltriArticoli { TipoArticoloHotel = "S" }, tipohotel: "S"));
        }
    }

    /// <summary>
    /// Documents that earn no commission (Provvigioni.clcProvvigioni stops before reading).
    /// </summary>
    public class ProvvigioniTests
    {
        /// <summary>
        /// A single agent, id 1, of type "A".
        /// </summary>
        private static readonly ObservableCollection<Agenti> ListaAgenti = new()
        {
            new Agenti { Id = 1, TipoAgente = "A" },
        };

        [Fact]
        public void DocumentoSospesoNessunaProvvigione()
        {
            // A suspended document returns an empty result whatever the agent.
            Assert.Empty(LibreriaMagazzino.Provvigioni.clcProvvigioni(new Movimentimagazzino { swSospeso = true }, ListaAgenti, 1, false));
        }

        [Theory]
        // An agent of type "A" earns nothing.
        [InlineData(1)]
        // Nor does an agent that is not in the list.
        [InlineData(2)]
        public void AgenteSenzaProvvigioni(int idagente)
        {
            // Both agent 1, which is in the list, and agent 2, which is not, give an empty result.
            Assert.Empty(LibreriaMagazzino.Provvigioni.clcProvvigioni(new Movimentimagazzino(), ListaAgenti, idagente, false));
        }
    }
}
