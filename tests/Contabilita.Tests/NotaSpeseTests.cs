using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using NotaSpese.Model;
using NotaSpese.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The expense notes (031): the required fields of an expense entry, and the split of a
    /// support shift, whose edited part must stay inside the shift it comes from. The view
    /// model's constructor reads the technicians from the database, so it is skipped.
    /// </summary>
    public class NotaSpeseTests
    {
        [Fact]
        public void NotaSpese_SenzaAppuntamentoDataETecnico_NonEValida()
        {
            var nota = new Memorandumnotaspese { Tratta = "Milano" };

            Assert.Equal("Campo obbligatorio", nota["Data"]);
            Assert.False(nota.IsValid);
            // The message goes only to the column asked, though the record stays invalid.
            Assert.Null(nota["Tratta"]);
            Assert.False(nota.IsValid);

            nota.IdMemorandum = 7;
            nota.Data = new DateTime(2024, 3, 5);
            Assert.Equal("Campo obbligatorio", nota["IdTecnico"]);
            nota.IdTecnico = 1;
            Assert.Null(nota["IdTecnico"]);
            Assert.True(nota.IsValid);
        }

        [Fact]
        public void Turno_SdoppiatoOltreIlTurnoDiPartenza_VieneRifiutatoSenzaSalvare()
        {
            var rn = new Tecnico { Id = 1, Sigla = "RN", Descrizione = "Rossi" };
            var model = (NotaSpeseVVM)RuntimeHelpers.GetUninitializedObject(typeof(NotaSpeseVVM));
            model.ListaTecniciAssistenza = new ObservableCollection<Tecnico> { rn, new Tecnico { Id = 2, Sigla = "SE", Descrizione = "Sala" } };
            model.ListaTurni = new ObservableCollection<TurniAssistenza>
            {
                new TurniAssistenza { Id = 9, Idtecnico = 1, DallaData = new DateTime(2024, 3, 1, 19, 0, 0), AllaData = new DateTime(2024, 3, 8, 19, 0, 0) }
            };

            model.ModificaTurno(9);
            Assert.Equal(new DateTime(2024, 3, 1), model.TurnoCorrente.DataInizio);
            Assert.Equal(new TimeSpan(19, 0, 0), model.TurnoCorrente.OraInizio);
            Assert.Same(rn, model.TecnicoFiltro);

            model.SdoppiaTurno();
            Assert.Equal(0, model.TurnoCorrente.Id);
            Assert.Equal(9, model.TurnoLetto.Id);

            // The edited part starts on the 3rd at 19:00:30 and ends on the 9th, past the shift.
            model.TurnoCorrente.DataInizio = new DateTime(2024, 3, 3);
            model.TurnoCorrente.OraInizio = new TimeSpan(19, 0, 30);
            model.TurnoCorrente.DataFine = new DateTime(2024, 3, 9);
            model.AggiornaTurno();

            lock (System.Windows.MessageBox.Shown) Assert.Contains("Date non valide", System.Windows.MessageBox.Shown);
            Assert.Equal(new DateTime(2024, 3, 3, 19, 0, 0), model.TurnoCorrente.DallaData);
            Assert.Equal(new DateTime(2024, 3, 9, 19, 0, 0), model.TurnoCorrente.AllaData);
            Assert.Equal(new DateTime(2024, 3, 1, 19, 0, 0), model.TurnoLetto.DallaData);
        }
    }
}
