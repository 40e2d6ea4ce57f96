using GPStatisticaDipendenti.DataAccess;

namespace Paghe.Tests
{
    /// <summary>
    /// Employee statistics (240): a day's row of the print, kept only when the employee was
    /// present within the hours asked, with the minutes worked between the punches.
    /// </summary>
    public class GPStatisticaDipendentiTests
    {
        private static readonly GPStatisticaDipendenti.Model.GPStatisticaDipendenti Criteri = new()
        {
            DallaData = new DateTime(2025, 3, 3), AllaData = new DateTime(2025, 3, 5),
            DallOra = new TimeSpan(14, 0, 0), AllOra = new TimeSpan(9, 0, 0)
        };

        private static TimeSpan? Ora(int ore, int minuti = 0) => new TimeSpan(ore, minuti, 0);

        [Fact]
        public void Riga_con_i_minuti_lavorati_e_le_ore_del_giorno()
        {
            var riga = GPStatisticaDipendentiProvider.RigaStampa(Criteri, new DateTime(2025, 3, 3), Ora(8), Ora(12, 30), Ora(13, 30), Ora(17));
            Assert.Equal(480, riga.TotaliMinuti);
            Assert.Equal("08:00", riga.OraIngresso1);
            Assert.Equal("17:00", riga.OraUscita2);
            Assert.Equal("lunedì", riga.Giorno);
        }

        [Fact]
        public void Fuori_dalle_ore_chieste_o_senza_ingresso_nessuna_riga()
        {
            // first day from 14:00: a morning shift is out, an open afternoon one is in
            Assert.Null(GPStatisticaDipendentiProvider.RigaStampa(Criteri, new DateTime(2025, 3, 3), Ora(8), Ora(12), null, null));
            Assert.Equal(0, GPStatisticaDipendentiProvider.RigaStampa(Criteri, new DateTime(2025, 3, 3), Ora(15), null, null, null).TotaliMinuti);
            // last day up to 09:00; a day between takes every hour
            Assert.Null(GPStatisticaDipendentiProvider.RigaStampa(Criteri, new DateTime(2025, 3, 5), Ora(10), Ora(18), null, null));
            Assert.NotNull(GPStatisticaDipendentiProvider.RigaStampa(Criteri, new DateTime(2025, 3, 4), Ora(20), Ora(23), null, null));
            Assert.Null(GPStatisticaDipendentiProvider.RigaStampa(Criteri, new DateTime(2025, 3, 4), null, null, null, null));
        }
    }
}
