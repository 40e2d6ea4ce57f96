/*
 * Checks two private steps of the INAIL bases view model, reached by reflection on an instance
 * created without running its constructor. The first step creates the artisans' position for a PAT
 * number. The second moves an insured artisan's record from another position of the same company
 * into that new position. The first call adds the position to the company's list and writes to the
 * report, and the second call searches the company's positions for the fiscal code.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using BasiCalcoloInail.Model;
using BasiCalcoloInail.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// The INAIL calculation bases import (271): an insured self-employed person found under the
    /// same PAT without a tariff code moves to the position of the file, and a missing position is
    /// created. The view model is made without its provider.
    /// </summary>
    public class BasiCalcoloInailTests
    {
        /// <summary>
        /// Looks up a private instance method by name alone and invokes it; the result comes back
        /// as object, so callers cast it, and a null argument such as the missing tariff code is
        /// passed on as it is.
        /// </summary>
        private static object Chiama(BasiCalcoloInailVVM model, string metodo, params object[] argomenti) =>
            typeof(BasiCalcoloInailVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);

        [Fact]
        public void Un_artigiano_della_pat_senza_voce_passa_alla_posizione_creata_per_la_voce()
        {
            var model = (BasiCalcoloInailVVM)RuntimeHelpers.GetUninitializedObject(typeof(BasiCalcoloInailVVM));
            var senzavoce = new Aziendeinailposizioni
            {
                Id = 4, Numero = 12345678,
                DatiAnnuali = new(), DatiContributi = new(),
                DatiArtigiani = new ObservableCollection<Aziendeinailartigiani> { new Aziendeinailartigiani { Id = 9, IdInailPosizioni = 4, CodiceFiscale = "RSSMRA70A01H501U" } },
            };
            var azienda = new Aziende { Id = 1, ListaPosizioni = new ObservableCollection<Aziendeinailposizioni> { senzavoce } };

            // With tariff code 711 the new position gets the artisans' description and the code as
            // a short, and the company now lists two positions.
            var nuova = (Aziendeinailposizioni)Chiama(model, "CreaPosizioneArtigiani", azienda, 12345678, (int?)711);
            Assert.Equal("POSIZIONE ARTIGIANI", nuova.Descrizione);
            Assert.Equal((short?)711, nuova.VoceTariffa);
            Assert.Equal(2, azienda.ListaPosizioni.Count);
            Assert.Contains("inserita pat artigiani", model.Resoconto);

            // The fiscal code matches the artisan with Id 9 in the position without a code, so the
            // record is expected to leave that list, go into the new position and be flagged as
            // updated.
            var spostato = (Aziendeinailartigiani)Chiama(model, "ControllaAltraPosizione", azienda, "RSSMRA70A01H501U", nuova);
            Assert.Equal(9, spostato.Id);
            Assert.True(spostato.swAggiornato);
            Assert.Empty(senzavoce.DatiArtigiani);
            Assert.Same(spostato, Assert.Single(nuova.DatiArtigiani));
            // An unknown fiscal code finds nothing and returns null; a null tariff code gives the
            // associative contributions description instead.
            Assert.Null(Chiama(model, "ControllaAltraPosizione", azienda, "VRDGPP80A01F205X", nuova));
            Assert.Equal("POSIZIONE CONTRIBUTI ASSOCIATIVI", ((Aziendeinailposizioni)Chiama(model, "CreaPosizioneArtigiani", azienda, 12345678, null)).Descrizione);
        }
    }
}
