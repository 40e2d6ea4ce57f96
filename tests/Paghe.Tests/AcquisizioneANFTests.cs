/*
 * Feeds inline XML of the family-allowance answers through XmlSerializer into ConsultazioneANF and
 * ConsultazioneANFMultipla, then checks how AcquisizioneANFProvider.Periodi folds monthly rows
 * into ranges. It also checks how the static Sovrapposti pairs stored ranges that overlap. Leggi
 * and Anf only build the inputs. Each expected string holds the tax code, the first and last month
 * as yyyymm, the monthly amount and the DL79 amount.
 */
using System.IO;
using System.Xml.Serialization;
using AcquisizioneANF.DataAccess;
using AcquisizioneANF.Model;
using Anf = Libreria.Model.rapportilavoroanf;

namespace Paghe.Tests
{
    /// <summary>
    /// The family-allowance import (232): the office's files read into month ranges, and the
    /// duplicate check.
    /// </summary>
    public class AcquisizioneANFTests
    {
        private static T Leggi<T>(string xml) => (T)new XmlSerializer(typeof(T)).Deserialize(new StringReader(xml));

        /// <summary>
        /// One ANF element for 2024; only the month, tax code, monthly amount and DL79 monthly
        /// amount vary, and the daily amounts stay 0.
        /// </summary>
        private static string Anf(int mese, string cf, string importo, string dl79 = "0") =>
            $"<ANF CFTitolare=\"{cf}\"><Anno>2024</Anno><Mese>{mese}</Mese><CFRichiedente>{cf}</CFRichiedente><ImpGiorno>0</ImpGiorno>" +
            $"<ImpMese>{importo}</ImpMese><ImpGiornoMaggArt5DL79>0</ImpGiornoMaggArt5DL79><ImpMeseMaggArt5DL79>{dl79}</ImpMeseMaggArt5DL79></ANF>";

        [Fact]
        public void Periodi_JoinsFollowingMonthsWithTheSameAmounts()
        {
            // Months arrive out of order (2 before 1), March and May have a gap between them, and
            // a second person has a single month.
            var c = Leggi<ConsultazioneANF>(
                "<ConsultazioneANF Data=\"2024-07-01\" Ora=\"10:00:00\" IdRichiesta=\"5\"><CriteriRicerca><AnnoDal>2024</AnnoDal><MeseDal>1</MeseDal>" +
                "<AnnoAl>2024</AnnoAl><MeseAl>6</MeseAl><MatricolaAzienda>1234567890</MatricolaAzienda><CFTitolare /></CriteriRicerca><EsitoRicerca>" +
                Anf(2, "RSSMRA80A01H501U", "100.50") + Anf(1, "RSSMRA80A01H501U", "100.50") + Anf(3, "RSSMRA80A01H501U", "120", "10") +
                Anf(5, "RSSMRA80A01H501U", "120", "10") + Anf(1, "BNCLRA85B41F205X", "80") + "</EsitoRicerca></ConsultazioneANF>");

            var p = new AcquisizioneANFProvider().Periodi(c);

            Assert.Equal("1234567890", c.CriteriRicerca.MatricolaAzienda);
            // Output is ordered by tax code and then month. January and February at 100.50 join
            // into one range, while March and May stay apart despite equal amounts because April
            // is missing.
            Assert.Equal(new[] { "BNCLRA85B41F205X 202401-202401 80 0", "RSSMRA80A01H501U 202401-202402 100.50 0", "RSSMRA80A01H501U 202403-202403 120 10", "RSSMRA80A01H501U 202405-202405 120 10" },
                p.Select(v => FormattableString.Invariant($"{v.CodiceFiscale} {v.Dalmese}-{v.Almese} {v.Importo} {v.ImportoDL79}")));
        }

        [Fact]
        public void PeriodiMultipla_RangesAcrossTheYearEndByCompany()
        {
            var m = Leggi<ConsultazioneANFMultipla>(
                "<ConsultazioneANFMultipla Data=\"2025-02-01\" Ora=\"09:00:00\"><EsitoRicerca><Azienda Matricola=\"111\">" +
                "<ANF CFTitolare=\"X\"><Anno>2024</Anno><Mese>12</Mese><CFRichiedente>X</CFRichiedente><ImpGiorno>0</ImpGiorno><ImpMese>50</ImpMese><Protocollo>P1</Protocollo></ANF>" +
                "<ANF CFTitolare=\"X\"><Anno>2025</Anno><Mese>1</Mese><CFRichiedente>X</CFRichiedente><ImpGiorno>0</ImpGiorno><ImpMese>50</ImpMese><Protocollo>P1</Protocollo></ANF>" +
                "</Azienda><Azienda Matricola=\"222\" /></EsitoRicerca></ConsultazioneANFMultipla>");

            var prov = new AcquisizioneANFProvider();
            // December and the following January join across the year end into one range, 202412
            // to 202501.
            var v = Assert.Single(prov.Periodi(m.EsitoRicerca[0]));
            Assert.Equal(("111", 202412, 202501, 50m), (m.EsitoRicerca[0].Matricola, v.Dalmese, v.Almese, v.Importo));
            // A company with no ANF elements gives no ranges rather than failing.
            Assert.Empty(prov.Periodi(m.EsitoRicerca[1]));
        }

        [Fact]
        public void Sovrapposti_PairsOverlappingRangesOfOneRelationshipAndPosition()
        {
            var righe = new[]
            {
                new Anf { Id = 1, IdRapportoLavoro = 1, IdAziendaEnte = 7, MeseInizio = 202401, MeseFine = 202406 },
                new Anf { Id = 2, IdRapportoLavoro = 1, IdAziendaEnte = 7, MeseInizio = 202406, MeseFine = 202412 },
                new Anf { Id = 3, IdRapportoLavoro = 1, IdAziendaEnte = 7, MeseInizio = 202501, MeseFine = 202506 },
                new Anf { Id = 4, IdRapportoLavoro = 1, IdAziendaEnte = 8, MeseInizio = 202401, MeseFine = 202412 },
                new Anf { Id = 5, IdRapportoLavoro = 2, IdAziendaEnte = 7, MeseInizio = 202401, MeseFine = 202412 },
            };

            // Only rows 1 and 2 qualify: same relationship and IdAziendaEnte, sharing month
            // 202406. Row 3 starts after row 2 ends, row 4 differs in IdAziendaEnte and row 5 in
            // relationship.
            var coppia = Assert.Single(AcquisizioneANFProvider.Sovrapposti(righe));
            Assert.Equal((1, 2), (coppia.Item1.Id, coppia.Item2.Id));
        }
    }
}
