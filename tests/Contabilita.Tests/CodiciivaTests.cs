/*
 * Tests two things on the VAT code types, which are reached through the Codici alias. The first is
 * the indexer's "Campo obbligatorio" check, which IsValid follows. The second is
 * GestioneDB.CopiaProprieta, which copies a code or a link into Libreria's row types, and a code
 * back again.
 */
extern alias Codici;
using Libreria;
using CodiceIva = Codici::Codiciiva.Model.Codiciiva;
using Raccordo = Codici::Codiciiva.Model.Raccordoredditi;

namespace Contabilita.Tests
{
    /// <summary>
    /// The VAT code's save (CodiciivaVVM.AbilitaAggiornaCommand) is enabled only by a valid code, and
    /// the provider writes and reads codes and their links by copying them into Libreria's entities.
    /// </summary>
    public class CodiciivaTests
    {
        [Fact]
        public void CodiceEDescrizioneSonoObbligatori()
        {
            var codice = new CodiceIva();
            Assert.Equal("Campo obbligatorio", codice["Codice"]);
            Assert.Equal("Campo obbligatorio", codice["Descrizione"]);
            // Aliquota is not required: its error is null even on an empty code.
            Assert.Null(codice["Aliquota"]);
            Assert.False(codice.IsValid);

            codice.Codice = "22";
            Assert.Null(codice["Codice"]);
            // The code alone is not enough, because the description is still missing.
            Assert.False(codice.IsValid);

            codice.Descrizione = "Aliquota ordinaria";
            Assert.Null(codice["Descrizione"]);
            Assert.True(codice.IsValid);
        }

        [Fact]
        public void LaRigaScrittaTieneICampiDelCodice()
        {
            var codice = new CodiceIva
            {
                Codice = "N3", Descrizione = "Non imponibile art. 8", Aliquota = 0, Natura = "N3.1", TipoOperazione = 2,
                PlafondVendite = 1, AgenziaViaggi = "F", BeniUsati = "F", PercentualeBeniUsati = 50, Precaricato = true,
                DescrizioneStampa = "OPERAZIONE NON IMPONIBILE", OrdineGestioneCorrispettivi = 3, swCorrispettiviVentilazione = true
            };
            // This is a round trip: the read code is copied from the written row, so a field lost
            // in either direction makes an assertion below fail.
            var riga = GestioneDB.CopiaProprieta(codice, new Libreria.Model.codiciiva());
            var letto = GestioneDB.CopiaProprieta(riga, new CodiceIva());

            Assert.Equal(("N3", "Non imponibile art. 8", 0m, "N3.1"), (letto.Codice, letto.Descrizione, letto.Aliquota, letto.Natura));
            // The expected values are cast to byte? and short? so that each tuple's element types
            // match the read properties; tuples of different types never compare equal.
            Assert.Equal(((byte?)2, (byte?)1, "F", "F", (byte?)50), (letto.TipoOperazione, letto.PlafondVendite, letto.AgenziaViaggi, letto.BeniUsati, letto.PercentualeBeniUsati));
            Assert.Equal(("OPERAZIONE NON IMPONIBILE", (short?)3), (letto.DescrizioneStampa, letto.OrdineGestioneCorrispettivi));
            Assert.True(letto.Precaricato);
            Assert.True(letto.swCorrispettiviVentilazione);
        }

        [Fact]
        public void IlRaccordoAllaVoceDeiRedditiSiScriveSenzaConto()
        {
            // No account is set on the link, so the copied row has no IdSchedaContabile to take.
            var raccordo = new Raccordo { CodiceIva = "22", IdVoceReddito = 41, TipoOperazione = "+", TipoImportoPianoconti = "S" };
            var riga = GestioneDB.CopiaProprieta(raccordo, new Libreria.Model.raccordoredditi());

            Assert.Null(riga.IdSchedaContabile);
            Assert.Equal((41, "22", "+", "S"), (riga.IdVoceReddito, riga.CodiceIva, riga.TipoOperazione, riga.TipoImportoPianoconti));
        }
    }
}
