/*
 * Checks the semicolon-separated export of the invoiced summary view model. The output is a header
 * with 14 column names, then one line per EsportazioneDati. Fields stay aligned when values are
 * missing or span lines. GetCsv is called on an uninitialized instance, so it needs no constructor
 * state.
 */
using System;
using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using RiepilogoFatturato.Model;
using RiepilogoFatturato.VVModel;

namespace Hotel.Tests
{
    public class RiepilogoFatturatoTests
    {
        static RiepilogoFatturatoVVM Modello() => (RiepilogoFatturatoVVM)RuntimeHelpers.GetUninitializedObject(typeof(RiepilogoFatturatoVVM));

        [Fact]
        public void EsportazioneScriveIntestazioneEUnaRigaPerDocumento()
        {
            // The second row sets only a date, a reference and a negative amount, yet its line
            // must still split into 14 fields.
            var righe = new ObservableCollection<EsportazioneDati>
            {
                new EsportazioneDati { DataDocumento = new DateTime(2025, 3, 1), EstremiDocumento = "FT12/1", Descrizione = "Rossi", Voucher = "V1", CodiceClifor = 7, ImportoSoggiorno = 110.5m },
                new EsportazioneDati { DataDocumento = new DateTime(2025, 3, 2), EstremiDocumento = "NC3/1", ImportoSoggiorno = -20m }
            };

            string[] linee = Modello().GetCsv(righe).Split(Environment.NewLine);

            Assert.Equal("DataDocumento;EstremiDocumento;Descrizione;Voucher;DataArrivo;DataPartenza;CodiceClifor;DescrizioneClifor;IdCanale;DescrizioneCanale;IdMercato;DescrizioneMercato;Pax;ImportoSoggiorno", linee[0]);
            string[] campi = linee[1].Split(';');
            Assert.Equal(14, campi.Length);
            Assert.Equal("FT12/1", campi[1]);
            Assert.Equal("V1", campi[3]);
            Assert.Equal("7", campi[6]);
            // The expected text comes from ToString in the current culture, so the check holds
            // whatever the decimal separator is.
            Assert.Equal(110.5m.ToString(), campi[13]);
            Assert.Equal(14, linee[2].Split(';').Length);
            // The text ends with a newline, so splitting leaves an empty last element. With two
            // rows that element is index 3.
            Assert.Equal("", linee[3]);
        }

        [Fact]
        public void EsportazioneTieneOgniDocumentoSuUnaRigaEICampiVuotiAllineati()
        {
            var righe = new ObservableCollection<EsportazioneDati>
            {
                new EsportazioneDati { EstremiDocumento = "RF1/1", Descrizione = "Rossi\r\nV2 Camera 3" }
            };

            string[] linee = Modello().GetCsv(righe).Split(Environment.NewLine);

            // Only three pieces: header, the single row and the empty element after the final
            // newline.
            Assert.Equal(3, linee.Length);
            string[] campi = linee[1].Split(';');
            Assert.Equal("Rossi  V2 Camera 3", campi[2]);
            Assert.Equal("", campi[3]);
            Assert.Equal(14, campi.Length);
        }
    }
}
