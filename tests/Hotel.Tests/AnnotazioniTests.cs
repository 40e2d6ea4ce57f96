/*
 * Checks per-field validation of a note through its string indexer and IsValid, the private list
 * filter of AnnotazioniVVM, and the refusal to add a room-preparation row for a linen type already
 * on the current note. The view models come from RuntimeHelpers.GetUninitializedObject, so no
 * constructor runs and only what a test sets holds a value.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Annotazioni.VVModel;
using Libreria.GestioneTabelle;
using Nota = Annotazioni.Model.Annotazioni;
using RigaPreparazione = Annotazioni.Model.Annotazionipreparazionecamere;

namespace Hotel.Tests
{
    /// <summary>
    /// 041_Annotazioni: the checks of a note before it is saved, the filter of the note list and
    /// the room-preparation rule that a linen type stands once on a note.
    /// </summary>
    public class AnnotazioniTests
    {
        [Fact]
        public void Nota_senza_descrizione_o_modulo_non_e_valida()
        {
            // A description with module 0 gives null for Descrizione but the required-field text
            // for Modulo, so one failing field is enough to make IsValid false.
            var nota = new Nota { Descrizione = "Culla", Modulo = 0 };
            Assert.Null(nota["Descrizione"]);
            Assert.False(nota.IsValid);
            Assert.Equal("Campo obbligatorio", nota["Modulo"]);

            nota.Modulo = 6;
            Assert.Null(nota["Modulo"]);
            Assert.True(nota.IsValid);

            // Clearing the description fails it again even with module 6, so both fields must
            // pass.
            nota.Descrizione = "";
            Assert.Equal("Campo obbligatorio", nota["Descrizione"]);
            Assert.False(nota.IsValid);
        }

        [Fact]
        public void Filtro_per_descrizione_modulo_e_tipo()
        {
            var model = (AnnotazioniVVM)RuntimeHelpers.GetUninitializedObject(typeof(AnnotazioniVVM));
            MethodInfo filtro = typeof(AnnotazioniVVM).GetMethod("ListaAnnotazioniFiltroDati", BindingFlags.NonPublic | BindingFlags.Instance);
            bool Passa(Nota n) => (bool)filtro.Invoke(model, new object[] { n });
            void Imposta(string campo, object valore) =>
                typeof(AnnotazioniVVM).GetField(campo, BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, valore);

            var conto = new Nota { Descrizione = "Sconto bambini", Modulo = 6, Tipo = "CO" };
            var magazzino = new Nota { Descrizione = "Reso fornitore", Modulo = 3 };

            // Module 0 and no type: no restriction. The fields are set as the filter setters set
            // them, without the WPF list view those setters refresh.
            Assert.True(Passa(conto));
            Assert.True(Passa(magazzino));

            // The field is a byte, so the value is cast, because FieldInfo.SetValue does not
            // convert an int. Module 6 then keeps the module-6 note and drops the module-3 one.
            Imposta("idmodulofiltro", (byte)6);
            Assert.True(Passa(conto));
            Assert.False(Passa(magazzino));

            // Type RI rejects the CO note. An empty type string lifts the restriction, as the
            // unset field did at the start.
            Imposta("tipofiltro", "RI");
            Assert.False(Passa(conto));
            Imposta("tipofiltro", "");
            Assert.True(Passa(conto));

            Imposta("descrizAnnotazionifiltro", "bambini");
            Assert.True(Passa(conto));
            // The description test is a case-sensitive substring match: bambini is found in Sconto
            // bambini, Bambini is not.
            Imposta("descrizAnnotazionifiltro", "Bambini");
            Assert.False(Passa(conto));
        }

        [Fact]
        public void Tipo_di_biancheria_gia_sulla_nota_non_si_aggiunge()
        {
            var model = (AnnotazioniVVM)RuntimeHelpers.GetUninitializedObject(typeof(AnnotazioniVVM));
            // Note 12 already holds a row for linen table entry 3 with quantity 2, and the new
            // choice is the same entry 3 with quantity 4.
            model.AnnotazioniCorrente = new Nota { Id = 12, Descrizione = "Coppia", Modulo = 6, Tipo = "PC" };
            model.LAnnotazioniPreparazioneCamere = new ObservableCollection<RigaPreparazione>
            {
                new RigaPreparazione { Id = 1, IdAnnotazioni = 12, IdHousekeppingtabelle = 3, Quantita = 2, Descrizione = "Telo bagno" }
            };
            var telo = new Tabelle { Id = 3, Descrizione = "Telo bagno" };
            model.TipoBiancheriaCorrente = telo;
            model.TipoBiancheriaCorrenteQuantita = 4;

            model.AggiungiAnnotazioniPreparazioneCamera();

            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Attenzione tipo già esistente.", System.Windows.MessageBox.Shown);
            // After the warning the list keeps its single row at quantity 2, and the chosen type
            // and quantity are not cleared.
            Assert.Equal(2, Assert.Single(model.LAnnotazioniPreparazioneCamere).Quantita);
            Assert.Same(telo, model.TipoBiancheriaCorrente);
            Assert.Equal(4, model.TipoBiancheriaCorrenteQuantita);
        }
    }
}
