/*
 * Tests the room planning: the print rows, the booking that occupies a room on a day, the rooms
 * offered for assignment and the colour of a booking. Planning builds a PlanningVVM without its
 * constructor, holding only the day count, the start date 10 March 2025, the rooms and the rows.
 * Riga makes a row whose Id is derived from the room id and start offset, and which occupies its
 * room from Giorno plus dal to Giorno plus al, both days included.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using LibreriaHotel.Model;
using Planning.DataAccess;
using Planning.Model;
using Planning.VVModel;

namespace Hotel.Tests
{
    public class PlanningTests
    {
        static readonly DateTime Giorno = new DateTime(2025, 3, 10);

        static Camera CameraN(int id, string codice) => new Camera { Id = id, Codice = codice };

        // Una riga camera che impegna la camera dal giorno 'dal' al giorno 'al' compresi.
        static Prenotazione Riga(int idrisorsa, string camera, int dal, int al, int iddettaglio = 1, string descrizione = "Rossi") => new Prenotazione
        {
            Id = idrisorsa * 100 + dal,
            IdRisorsa = idrisorsa,
            CodiceRisorsa = camera,
            IdDettaglio = iddettaglio,
            Descrizione = descrizione,
            DataInizioImpegno = Giorno.AddDays(dal),
            DataFineImpegno = Giorno.AddDays(al)
        };

        static PlanningVVM Planning(int giorni, ObservableCollection<Camera> camere, ObservableCollection<Prenotazione> righe)
        {
            var model = (PlanningVVM)RuntimeHelpers.GetUninitializedObject(typeof(PlanningVVM));
            model.GiorniPlanning = giorni;
            model.DataInizio = Giorno;
            model.ListaCamere = camere;
            model.ListaPrenotazioni = righe;
            return model;
        }

        [Fact]
        public void La_stampa_del_planning_mostra_ogni_camera_giorno_per_giorno()
        {
            // The window is four days from the 10th: 101 is taken on the 11th and 12th, and 102
            // from the 13th past the window's end.
            var model = Planning(4, new ObservableCollection<Camera> { CameraN(1, "101"), CameraN(2, "102") },
                new ObservableCollection<Prenotazione> { Riga(1, "101", 1, 2, descrizione: "bianchi"), Riga(2, "102", 3, 8, descrizione: "X") });

            var righe = model.RighePlanning().Select(x => x.Rigo).ToList();

            // A ten-character first column holds the room code, and the day columns are three
            // characters wide, headed by the day of the month. A free day shows a dot, and a taken
            // day the description's first two letters in upper case, so a lowercase description
            // still shows as BI and a one-letter X stays X. Trailing spaces are trimmed.
            Assert.Equal(new[]
            {
                "Camera    10 11 12 13",
                "101       .  BI BI .",
                "102       .  .  .  X"
            }, righe);
        }

        [Fact]
        public void La_prenotazione_di_una_camera_in_un_giorno_e_quella_che_la_impegna()
        {
            var model = Planning(10, new ObservableCollection<Camera>(),
                new ObservableCollection<Prenotazione> { Riga(1, "101", 0, 2), Riga(1, "101", 3, 5, descrizione: "Verdi"), Riga(2, "102", 0, 5) });

            Assert.Equal("Verdi", model.GetPrenotazione("101", Giorno.AddDays(3)).Descrizione);
            // The 12th, last day of the first row, still returns that row, so the end day counts.
            // The 16th in room 101 and the unknown room 103 both give null.
            Assert.Equal("Rossi", model.GetPrenotazione("101", Giorno.AddDays(2)).Descrizione);
            Assert.Null(model.GetPrenotazione("101", Giorno.AddDays(6)));
            Assert.Null(model.GetPrenotazione("103", Giorno));
        }

        [Fact]
        public void L_assegnazione_offre_le_camere_libere_dall_arrivo_alla_notte_prima_della_partenza()
        {
            var camere = new[] { CameraN(1, "101"), CameraN(2, "102"), CameraN(3, "103"), CameraN(4, "104"), CameraN(5, "105"), CameraN(6, "106") };
            var righe = new[]
            {
                Riga(1, "101", 2, 2, iddettaglio: 9),   // un'altra prenotazione nel periodo: occupata
                Riga(2, "102", 0, 1, iddettaglio: 9),   // parte il giorno dell'arrivo: libera
                Riga(3, "103", 2, 6, iddettaglio: 7),   // la riga stessa che si assegna: libera
                Riga(4, "104", 4, 4, iddettaglio: 9),   // occupata, ma già della riga in arrivo
            };

            // Arrival is the 12th, departure the 14th, and detail 7 is being assigned. 101 has
            // another detail's row on the 12th, 102's row ends on the 11th, 103's row carries
            // detail 7 itself, and 106 has none. The two lists are room ids: 104, in the first, is
            // offered, while 105, in the second, is left out although no row holds it.
            var libere = PlanningVVM.CamereLibere(camere, righe, Giorno.AddDays(2), Giorno.AddDays(4), 7, new[] { 4 }, new[] { 5 });

            // 105 è tenuta da un'altra riga della stessa prenotazione.
            Assert.Equal(new[] { "102", "103", "104", "106" }, libere.Select(x => x.Codice));
        }

        [Fact]
        public void Il_colore_della_prenotazione_vince_su_quello_dello_stato()
        {
            var datigenerali = new Obvitix { ColoreBookingOccupata = "Red", ColoreBookingPartita = "", ColoreBookingPassante = "Gray" };

            // The booking's own colour wins even when the booking is in house. Without one, in
            // house with the passing flag gives Red, so the in-house state comes first. An empty
            // own colour counts as none.
            Assert.Equal("Blue", PlanningProvider.ColorePrenotazione("Blue", new Prenotazione { incasa = 2 }, datigenerali));
            Assert.Equal("Red", PlanningProvider.ColorePrenotazione(null, new Prenotazione { incasa = 2, swPassanti = true }, datigenerali));
            Assert.Equal("Gray", PlanningProvider.ColorePrenotazione("", new Prenotazione { swPassanti = true }, datigenerali));
            // Un colore dello stato vuoto nei dati generali lascia il colore delle prenotate.
            Assert.Null(PlanningProvider.ColorePrenotazione(null, new Prenotazione { swPartiti = true }, datigenerali));
            Assert.Null(PlanningProvider.ColorePrenotazione(null, new Prenotazione(), datigenerali));
        }
    }
}
