/*
 * Exercises the UniEmens model and the static arithmetic of AziendeProvider. The DenunceMensili
 * tree is serialized with XmlSerializer and read back, so the element names, the month and the
 * order of the position numbers must survive the round trip. QuotaRiduzioneEdili multiplies a
 * taxable amount by a number of points and a percentage, and PuntiRiduzioneEdili derives those
 * points from a qualification's contribution rates. RipartisciImporto shares one sum over rows in
 * proportion to their taxable amounts and rounds to cents.
 */
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Xml.Serialization;
using Aziende.DataAccess;
using Aziende.Model;
using Aziende.Model.Addons;
using Libreria.Model;

namespace Dichiarazioni.Tests
{
    /// <summary>
    /// The companies registry (261_Aziende): the UniEmens file that "recupero caratteristiche
    /// contributive" hands to the validator, the arrears of the building-workers' reduction and
    /// the sharing of the gender-equality exemption among the worker-months.
    /// </summary>
    public class AziendeTests
    {
        [Fact]
        public void IlFileUniemensPortaLeMatricoleDelleAziende()
        {
            var dm = new DenunceMensili
            {
                Azienda = new[]
                {
                    new Azienda { AnnoMeseDenuncia = "2025-03", CFAzienda = "01234567890", RagSocAzienda = "EDILIZIA SRL",
                        PosContributiva = new[] { new PosContributiva { Matricola = "1234567890" }, new PosContributiva { Matricola = "0987654321" } } }
                }
            };
            var serializer = new XmlSerializer(typeof(DenunceMensili));
            var testo = new StringWriter();
            serializer.Serialize(testo, dm);

            Assert.Contains("<DenunceMensili", testo.ToString());
            Assert.Contains("<CFAzienda>01234567890</CFAzienda>", testo.ToString());
            var letto = (DenunceMensili)serializer.Deserialize(new StringReader(testo.ToString()));
            Assert.Equal(new[] { "1234567890", "0987654321" }, letto.Azienda.Single().PosContributiva.Select(x => x.Matricola));
            Assert.Equal("2025-03", letto.Azienda.Single().AnnoMeseDenuncia);
        }

        [Fact]
        public void RiduzioneEdili_ImponibilePerPuntiPerPercentuale()
        {
            // 2000 × 5.0% = 100, and 11.5% of that is 11.50; with 3.63 points, 2000 × 3.63% =
            // 72.60, and 11.5% of that is 8.349, rounded to 8.35.
            Assert.Equal(11.50m, AziendeProvider.QuotaRiduzioneEdili(2000m, 5.0m, 11.5m));
            Assert.Equal(8.35m, AziendeProvider.QuotaRiduzioneEdili(2000m, 3.63m, 11.5m));
        }

        [Fact]
        public void RiduzioneEdili_PuntiSecondoForzaDisoccupazioneETfr()
        {
            // The rates add up to 1.61 + 0.20 + 0.68 + 1.70 + 0.24 = 4.43, and the null sickness
            // rate counts as nothing.
            var contributi = new qualifichecontributi { CtrDs = 1.61m, CtrTfr = 0.20m, CtrCuaf = 0.68m, CtrCig = 1.70m, CtrMalattia = null, CtrMaternita = 0.24m };
            // 4.43 points, less 0.30 with the unemployment contribution.
            Assert.Equal(4.13m, AziendeProvider.PuntiRiduzioneEdili(contributi, 0.30m, 15, false));
            // Above 15 employees the employee's extraordinary CIG share goes.
            Assert.Equal(3.83m, AziendeProvider.PuntiRiduzioneEdili(contributi, 0.30m, 16, false));
            // TFR paid to a fund or the treasury takes the TFR contribution out.
            Assert.Equal(3.63m, AziendeProvider.PuntiRiduzioneEdili(contributi, 0.30m, 16, true));
            contributi.CtrDs = null;
            // Without the unemployment rate the sum is 4.43 − 1.61 = 2.82, and the 0.30 isn't
            // taken off either; a null employee count also leaves out the CIG share.
            Assert.Equal(2.82m, AziendeProvider.PuntiRiduzioneEdili(contributi, 0.30m, null, false));
        }

        [Fact]
        public void ParitaGenere_ImportoRipartitoSugliImponibili()
        {
            var righe = new List<RiduzioneEdiliStampa> { new() { Imponibile = 1000m }, new() { Imponibile = 2000m }, new() { Imponibile = 3000m } };
            // Each row gets 100 times its share of the 6000 total; 1000/6000 gives 16.666…, which
            // rounds to 16.67.
            AziendeProvider.RipartisciImporto(righe, 100m);
            Assert.Equal(new[] { 16.67m, 33.33m, 50.00m }, righe.Select(x => x.Importo));
        }

        [Fact]
        public void ParitaGenere_IlResiduoDegliArrotondamentiVaAllUltimaRiga()
        {
            var righe = new List<RiduzioneEdiliStampa> { new() { Imponibile = 1500m }, new() { Imponibile = 1500m }, new() { Imponibile = 1500m } };
            // Three equal shares of 33.333… each round to 33.33, so the last row takes 100 − 66.66
            // = 33.34 and the sum stays exact.
            AziendeProvider.RipartisciImporto(righe, 100m);
            Assert.Equal(new[] { 33.33m, 33.33m, 33.34m }, righe.Select(x => x.Importo));
            Assert.Equal(100m, righe.Sum(x => x.Importo));
        }
    }
}
