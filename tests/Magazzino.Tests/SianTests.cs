using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using GestioneAnagrafica.DataAccess;
using Sian.Model;
using Sian.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The SIAN olive-oil register (040): the fixed-width records of the files it writes and the
    /// operation code it gives each movement by the counterpart's country. The constructor and the
    /// file's movements read the database, so the model is made without them and its record
    /// writers are called as CreaFile calls them.
    /// </summary>
    public class SianTests
    {
        private static object Chiama(SianVVM model, string metodo, params object[] argomenti) =>
            typeof(SianVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);

        [Fact]
        public void Record_a_campi_fissi_separati_da_punto_e_virgola_e_quantita_in_millesimi()
        {
            var model = (SianVVM)RuntimeHelpers.GetUninitializedObject(typeof(SianVVM));
            var flusso = new MemoryStream();
            model.Sw = new StreamWriter(flusso);
            model.Riga = string.Empty;
            Chiama(model, "ScriviRiga", "01234567890", 16);
            Chiama(model, "ScriviRiga", "DEPOSITO-TROPPO-LUNGO", 10);
            Chiama(model, "ScriviRigaDecimale", (decimal?)12.5m, 13);
            Chiama(model, "ScriviRigaDecimale", null, 13);
            Chiama(model, "ScriviRecord", 201);
            model.Sw.Flush();

            var righe = System.Text.Encoding.UTF8.GetString(flusso.ToArray()).Split(Environment.NewLine);
            Assert.Equal("01234567890     ;DEPOSITO-T;0000000012500;0000000000000;", righe[0].TrimEnd());
            Assert.Equal(201, righe[0].Length);
        }

        [Fact]
        public void Causale_per_paese_della_controparte_italia_ue_extra_ue()
        {
            RicercaComuneProvider.ListaComuni ??= new ObservableCollection<GestioneAnagrafica.Model.Comuni>();
            var model = (SianVVM)RuntimeHelpers.GetUninitializedObject(typeof(SianVVM));
            model.ListaNazioniIntra = new ObservableCollection<nazioniintra> { new nazioniintra { Anno = 2024, CodiceCatastale = "Z112" } };
            string Causale(string causale, string comune) =>
                (string)Chiama(model, "CalcoloCausaleSian", new ListaMovimenti { CausaleSian = causale, ComuneLegale = comune });

            Assert.Equal(new[] { "A1", "A2", "A3" }, new[] { Causale("A", "H501"), Causale("A", "Z112"), Causale("A", "Z404") });
            Assert.Equal(new[] { "C0", "C1", "C2" }, new[] { Causale("C", "H501"), Causale("C", "Z112"), Causale("C", "Z404") });
            Assert.Equal(new[] { "S1", "S2", "S3" }, new[] { Causale("S", "H501"), Causale("S", "Z112"), Causale("S", "Z404") });
            // Other operations keep their code, whatever the country.
            Assert.Equal("M3", Causale("M3", "Z404"));
        }
    }
}
