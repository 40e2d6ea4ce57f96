/*
 * Checks the numbering, document-number, availability, register-key, request-file and logo helpers
 * of VarieHotel and LibreriaHotelProvider as static calls with inline data and no database. Each
 * theory row pairs its inputs with the expected value. Only the request-file test touches the
 * disk, in a temporary folder that it deletes at the end.
 */
using System;
using System.IO;
using LibreriaHotel;
using LibreriaHotel.DataAccess;

namespace Main.Tests
{
    public class VarieHotelTests
    {
        // Numerazione "CASSA": la serie di un tipo documento.
        [Theory]
        [InlineData("NC", null, "FT")]
        [InlineData("NC", false, "FT")]
        [InlineData("NC", true, "NC")]
        [InlineData("RF", null, "RF")]
        public void La_nota_di_credito_segue_le_fatture_salvo_numerazione_propria(string tipo, bool? swnumerazionenc, string serie)
        {
            // A credit note (NC) falls in the invoice series FT unless the flag is true, when it
            // keeps NC; other types such as RF keep their own code whatever the flag.
            Assert.Equal(serie, VarieHotel.TipoDocumento(tipo, swnumerazionenc));
        }

        [Theory]
        [InlineData("FT", null, new[] { "FT", "NC" })]
        [InlineData("NC", null, new[] { "NC", "FT" })]
        [InlineData("FT", true, new[] { "FT" })]
        [InlineData("RF", null, new[] { "RF" })]
        public void Il_controllo_guarda_i_documenti_della_stessa_serie(string tipo, bool? swnumerazionenc, string[] tipi)
        {
            // The type under check comes first; FT and NC each add the other while they share
            // numbering, and with the flag true FT stands alone.
            Assert.Equal(tipi, LibreriaHotelProvider.TipiSerie(tipo, swnumerazionenc));
        }

        [Theory]
        [InlineData(5, new[] { 4, 5 }, "D")]
        [InlineData(5, new int[0], "S")]
        [InlineData(5, new[] { 4 }, "")]
        [InlineData(1, new int[0], "")]
        public void Numero_duplicato_o_senza_precedente(int numero, int[] usati, string esito)
        {
            // The rows show "D" when the number is already used, "S" when the number just before
            // it (4 for 5) is missing, and empty otherwise; 1 with nothing used is accepted, as it
            // has no previous number.
            Assert.Equal(esito, LibreriaHotelProvider.EsitoNumerazione(numero, usati));
        }

        // Numero del documento stampato.
        [Theory]
        [InlineData(45, 2, null, "45/2", "2")]
        [InlineData(45, 2, "B", "45/B", "B")]
        public void Numero_documento_con_sezionale_o_suffisso_ricevute(int numero, int sezionale, string suffissoricevute, string atteso, string suffissoatteso)
        {
            // suffisso is filled through ref with the receipts suffix when one is given, otherwise
            // with the sezionale as text, and it separates the number with a slash.
            string suffisso = string.Empty;
            Assert.Equal(atteso, VarieHotel.FormaNumero(numero, sezionale, suffissoricevute, ref suffisso));
            Assert.Equal(suffissoatteso, suffisso);
        }

        // Numero del documento per la fattura elettronica.
        [Theory]
        [InlineData(45, 1, null, "45")]
        [InlineData(45, 2, null, "2/45")]
        [InlineData(45, 2, "B", "2/45/B")]
        public void Numero_fattura_elettronica(int numero, int sezionale, string suffissoricevute, string atteso)
        {
            string suffisso = string.Empty;
            // For the electronic invoice the sezionale comes first and is left out when it is 1; a
            // receipts suffix is appended last.
            Assert.Equal(atteso, VarieHotel.FormaNumeroFE(numero, sezionale, suffissoricevute, ref suffisso));
        }

        // Disponibilità di una risorsa: giorni dal primo all'ultimo compresi.
        [Theory]
        [InlineData("2026-07-10", "2026-07-12", "2026-07-12", "2026-07-14", true)]
        [InlineData("2026-07-10", "2026-07-12", "2026-07-13", "2026-07-14", false)]
        [InlineData("2026-07-10", "2026-07-12", "2026-07-01", "2026-07-09", false)]
        [InlineData("2026-07-10", "2026-07-20", "2026-07-12", "2026-07-13", true)]
        public void Una_prenotazione_impegna_la_risorsa_nei_giorni_che_si_toccano(string inizio, string fine, string dal, string al, bool impegnata)
        {
            // Both ends count: a booking ending on the 12th clashes with a period starting the
            // 12th but not the 13th, and a period wholly inside a booking also clashes.
            Assert.Equal(impegnata, LibreriaHotelProvider.PeriodoImpegnato(DateTime.Parse(inizio), DateTime.Parse(fine), DateTime.Parse(dal), DateTime.Parse(al)));
        }

        // Reparto iva del registratore: la chiave della tabella parametri.
        [Fact]
        public void Chiave_del_reparto_per_matricola_struttura_e_codice_iva()
        {
            // The key joins the matricola, the structure number padded to three digits (7 gives
            // "007") and the VAT code.
            Assert.Equal("99MEX012345" + "007" + "22", LibreriaHotelProvider.ChiaveRepartoRegistratore("99MEX012345", 7, "22"));
        }

        // Richieste per le interfacce esterne: ognuna resta in un file suo.
        [Fact]
        public void Le_richieste_salvate_nello_stesso_istante_non_si_sovrascrivono()
        {
            // A Guid in the folder name keeps runs apart; cleanup checks Directory.Exists, so it
            // works whether or not the folder was made.
            var cartella = Path.Combine(Path.GetTempPath(), "hoau" + Guid.NewGuid().ToString("N"));
            var momento = new DateTime(2026, 7, 10, 12, 0, 0);
            try
            {
                var primo = VarieHotel.SalvaRichiesta(cartella, "{\"Mode\":\"UPDATE\"}", ".json", momento);
                // Same timestamp for both saves: the returned paths must differ and each file must
                // hold its own text, so neither save overwrote the other.
                var secondo = VarieHotel.SalvaRichiesta(cartella, "{\"Mode\":\"CHECKIN\"}", ".json", momento);
                Assert.NotEqual(primo, secondo);
                Assert.Equal("{\"Mode\":\"UPDATE\"}", File.ReadAllText(primo));
                Assert.Equal("{\"Mode\":\"CHECKIN\"}", File.ReadAllText(secondo));
            }
            finally
            {
                if (Directory.Exists(cartella))
                    Directory.Delete(cartella, true);
            }
        }

        // Intestazione fattura: il logo va al report come indirizzo di file.
        [Fact]
        public void Logo_come_indirizzo_di_file_e_vuoto_se_manca()
        {
            var percorso = Path.Combine(Path.GetTempPath(), "logo.png");
            // A path becomes its file URI as given by Uri.AbsoluteUri, and a null path becomes an
            // empty string.
            Assert.Equal(new Uri(percorso).AbsoluteUri, LibreriaHotelProvider.IndirizzoImmagine(percorso));
            Assert.Equal(string.Empty, LibreriaHotelProvider.IndirizzoImmagine(null));
        }
    }
}
