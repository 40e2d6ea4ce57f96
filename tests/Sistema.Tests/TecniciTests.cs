using System.Runtime.CompilerServices;
using Tecnici.VVModel;

namespace Sistema.Tests
{
    /// <summary>
    /// The technicians (235_Tecnici): the list's export (btnEsporta) and the check that keeps a
    /// category with no code or description from being saved. The view model's constructor reads
    /// the database, so it is made without it.
    /// </summary>
    public class TecniciTests
    {
        [Fact]
        public void EsportazioneScriveUnaRigaPerTecnico()
        {
            var lista = new[]
            {
                new Tecnici.Model.Tecnici { Descrizione = "ROSSI MARIO", DescrizioneTipo = "CAMERIERI", Sigla = "RM", NumeroCassa = 2, AbilitazioniNotifiche = "CM|HK|" },
                new Tecnici.Model.Tecnici { Descrizione = "BIANCHI ANNA" },
            };
            string[] righe = TecniciVVM.TestoEsportazione(lista).Split(System.Environment.NewLine);
            Assert.Equal("Nominativo;Categoria;Sigla;Cassa;Notifiche", righe[0]);
            Assert.Equal("ROSSI MARIO;CAMERIERI;RM;2;CM|HK|", righe[1]);
            Assert.Equal("BIANCHI ANNA;;;;", righe[2]);
        }

        [Fact]
        public void CategoriaSenzaCodiceNonVieneSalvata()
        {
            var vm = (TecniciVVM)RuntimeHelpers.GetUninitializedObject(typeof(TecniciVVM));
            vm.CategoriaCorrente = new Tecnici.Model.Tecnicicategorie { Descrizione = "CAMERIERI" };
            int prima;
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;
            vm.AggiornaCategoria();
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Inserire codice e descrizione", System.Windows.MessageBox.Shown.Skip(prima));
            Assert.Equal("CAMERIERI", vm.CategoriaCorrente.Descrizione);
        }
    }
}
