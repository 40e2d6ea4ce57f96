/*
 * Checks GestioneDB. CopiaProprieta copies properties with the same name from one object to
 * another, converts between numeric and nullable types, and returns the target. ControlloModifica
 * compares only simple properties to tell whether two objects differ.
 */
namespace Libreria.Tests
{
    public class GestioneDBTests
    {
        /// <summary>
        /// Riga and Elemento share property names but differ in types: short? against int, int
        /// against short?, decimal? against decimal, and List against ObservableCollection.
        /// </summary>
        private class Riga
        {
            public int Id { get; set; }
            public string Descrizione { get; set; }
            public short? Esercizio { get; set; }
            public int Quantita { get; set; }
            public decimal? Importo { get; set; }
            public List<string> Righe { get; set; }
        }

        private class Elemento
        {
            public int Id { get; set; }
            public string Descrizione { get; set; }
            public int Esercizio { get; set; }
            public short? Quantita { get; set; }
            /// <summary>
            /// These defaults, 9 and "resta", show which target properties the copy leaves alone.
            /// </summary>
            public decimal Importo { get; set; } = 9;
            public string SoloQui { get; set; } = "resta";
            public System.Collections.ObjectModel.ObservableCollection<string> Righe { get; set; }
        }

        [Fact]
        public void CopiaProprieta_StessoNomeConConversione()
        {
            var riga = new Riga { Id = 7, Descrizione = "uno", Esercizio = 2024, Quantita = 3, Importo = null, Righe = new List<string> { "x" } };
            var elemento = new Elemento();
            // 2024 goes from short? to int, and 3 from int to short?.
            var restituito = GestioneDB.CopiaProprieta(riga, elemento);

            Assert.Same(elemento, restituito);
            Assert.Equal(7, elemento.Id);
            Assert.Equal("uno", elemento.Descrizione);
            Assert.Equal(2024, elemento.Esercizio);
            Assert.Equal((short?)3, elemento.Quantita);
            // Un valore mancante non entra in una proprietà che non lo ammette.
            Assert.Equal(9m, elemento.Importo);
            Assert.Equal("resta", elemento.SoloQui);
            // Tipi non convertibili restano come sono.
            Assert.Null(elemento.Righe);
        }

        [Fact]
        public void CopiaProprieta_ValoreMancanteSuNullabile()
        {
            var riga = new Riga { Importo = 3m, Esercizio = 2020 };
            // Null overwrites existing values when the target property is nullable.
            GestioneDB.CopiaProprieta(new Riga { Importo = null, Esercizio = null }, riga);
            Assert.Null(riga.Importo);
            Assert.Null(riga.Esercizio);
        }

        [Fact]
        public void CopiaProprieta_SenzaIdPerUnClone()
        {
            var riga = new Riga { Id = 7, Descrizione = "uno" };
            // True as the third argument skips Id, so the copy keeps 0 as a new record would.
            var clone = GestioneDB.CopiaProprieta(riga, new Riga(), true);
            Assert.Equal(0, clone.Id);
            Assert.Equal("uno", clone.Descrizione);
        }

        [Fact]
        public void ControlloModifica_ConfrontaLeProprietaSemplici()
        {
            var a = new Riga { Id = 1, Descrizione = "uno", Importo = 2m, Righe = new List<string>() };
            // The lists differ, but a list is not a simple property and is ignored. Only the
            // change of Importo counts.
            var b = new Riga { Id = 1, Descrizione = "uno", Importo = 2m, Righe = new List<string> { "diversa ma non semplice" } };
            Assert.False(GestioneDB.ControlloModifica(a, b));
            b.Importo = 3m;
            Assert.True(GestioneDB.ControlloModifica(a, b));
        }
    }
}
