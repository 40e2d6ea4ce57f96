/*
 * Checks the article model and its barcode, substitute and unit rows through their string indexer
 * and IsValid. The indexer returns an error text for a property, or null when that property is
 * fine. IsValid is false while any of these checks fails. No database is used.
 */
using Articoli.Model;

namespace Magazzino.Tests
{
    /// <summary>
    /// The checks of the article registry (233): an article is saved (AggiornaCommand) only while
    /// IsValid, and so are its barcode, substitute and unit rows; the tare follows the weights.
    /// </summary>
    public class ArticoliTests
    {
        /// <summary>
        /// Fills exactly the four fields the indexer requires, so each test starts from a valid
        /// article and breaks one rule at a time.
        /// </summary>
        private static Articoli.Model.Articoli Articolo() => new Articoli.Model.Articoli
        {
            Codice = "A01",
            Descrizione = "Vino rosso",
            IdUnitaMisura = 3,
            CodiceIva = "22"
        };

        [Fact]
        public void Articolo_completo_valido()
        {
            var articolo = Articolo();

            Assert.Null(articolo["Codice"]);
            Assert.True(articolo.IsValid);
        }

        [Fact]
        public void Articolo_nuovo_non_valido_finche_mancano_codice_descrizione_unita_e_iva()
        {
            // A bare article fails all four required fields but already has the defaults P for
            // TipoCarico and M for TipoArticolo.
            var articolo = new Articoli.Model.Articoli();

            Assert.Equal("Campo obbligatorio", articolo["Codice"]);
            Assert.Equal("Campo obbligatorio", articolo["Descrizione"]);
            Assert.Equal("Campo obbligatorio", articolo["IdUnitaMisura"]);
            Assert.Equal("Campo obbligatorio", articolo["CodiceIva"]);
            Assert.False(articolo.IsValid);
            Assert.Equal("P", articolo.TipoCarico);
            Assert.Equal("M", articolo.TipoArticolo);
        }

        [Fact]
        public void Peso_netto_oltre_il_lordo_o_senza_lordo_non_valido()
        {
            var articolo = Articolo();
            // A net of 1.5 above a gross of 1.2 is refused, and so is a net of 0.5 with no gross;
            // a gross of 2 with no net passes.
            articolo.PesoLordo = 1.2m;
            articolo.PesoNetto = 1.5m;
            Assert.Equal("Peso netto non valido", articolo["PesoNetto"]);
            Assert.False(articolo.IsValid);

            articolo.PesoLordo = null;
            articolo.PesoNetto = 0.5m;
            Assert.Equal("Peso netto non valido", articolo["PesoNetto"]);

            articolo.PesoLordo = 2m;
            articolo.PesoNetto = null;
            Assert.Null(articolo["PesoNetto"]);
            Assert.True(articolo.IsValid);
        }

        [Fact]
        public void Tara_lordo_meno_netto_tutto_il_lordo_senza_netto_vuota_se_negativa()
        {
            var articolo = Articolo();
            // Tara traced: 2.5 − 2 gives 0.5, and with no net it is the whole 2.5; a net of 3
            // would give −0.5, which becomes null.
            articolo.PesoLordo = 2.5m;
            articolo.PesoNetto = 2m;
            Assert.Equal(0.5m, articolo.Tara);

            articolo.PesoNetto = null;
            Assert.Equal(2.5m, articolo.Tara);

            articolo.PesoNetto = 3m;
            Assert.Null(articolo.Tara);
        }

        [Fact]
        public void Righe_di_barcode_sostitutivi_e_unita_richiedono_articolo_e_valore()
        {
            // An empty string counts as a missing barcode, and the substitute and unit rows each
            // fail on the one id left out of their initializer.
            var barcode = new Articolibarcode { IdArticolo = 7, BarCode = "" };
            Assert.Equal("Campo obbligatorio", barcode["BarCode"]);
            Assert.False(barcode.IsValid);
            barcode.BarCode = "8001234567890";
            Assert.Null(barcode["BarCode"]);
            Assert.True(barcode.IsValid);

            var sostitutivo = new Articolisostitutivi { IdArticolo = 7 };
            Assert.Equal("Campo obbligatorio", sostitutivo["IdSostitutivo"]);

            var unita = new Articoliunitamisure { IdUnitaMisure = 2 };
            Assert.Equal("Campo obbligatorio", unita["IdArticolo"]);
            Assert.False(unita.IsValid);
        }
    }
}
