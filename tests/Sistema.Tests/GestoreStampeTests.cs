using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using GestoreStampe.Model;
using GestoreStampe.VVModel;

namespace Sistema.Tests
{
    /// <summary>
    /// The print manager (312_GestoreStampe): the filter of the companies to mail, by the date of
    /// their relationship with the office and by contract type. The view model's constructor reads
    /// the offices and companies from the database, so it is made without it.
    /// </summary>
    public class GestoreStampeTests
    {
        private static GestoreStampeVVM Modello(DateTime? data, params Aziende[] aziende)
        {
            var model = (GestoreStampeVVM)RuntimeHelpers.GetUninitializedObject(typeof(GestoreStampeVVM));
            model.DataFiltro = data;
            model.ListaContratti = new ObservableCollection<Contratti>
            {
                new Contratti { Id = 1, Descrizione = "Commercio" },
                new Contratti { Id = 2, Descrizione = "Edilizia" }
            };
            model.ListaAziendeSelezionateCompleta = new ObservableCollection<Aziende>(aziende);
            return model;
        }

        private static int[] Filtra(GestoreStampeVVM model)
        {
            typeof(GestoreStampeVVM).GetMethod("FiltraAziendeSelezionabili", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
            return model.ListaAziendeSelezionate.Select(x => x.Codice).ToArray();
        }

        private static Aziende Azienda(int codice, DateTime? inizio, DateTime? fine, params int[] contratti) =>
            new Aziende { Codice = codice, DataInizio = inizio, DataFine = fine, Contratti = new List<int>(contratti) };

        [Fact]
        public void FiltroPerDataDelRapporto()
        {
            var oggi = new DateTime(2024, 3, 1);
            var model = Modello(oggi,
                Azienda(1, null, null),
                Azienda(2, oggi, oggi),
                Azienda(3, oggi.AddDays(1), null),
                Azienda(4, null, oggi.AddDays(-1)),
                Azienda(5, new DateTime(2020, 1, 1), new DateTime(2030, 1, 1)));
            Assert.Equal(new[] { 1, 2, 5 }, Filtra(model));

            // Without a reference date every company passes.
            model.DataFiltro = null;
            Assert.Equal(new[] { 1, 2, 3, 4, 5 }, Filtra(model));
        }

        [Fact]
        public void FiltroPerContratto()
        {
            var model = Modello(null, Azienda(1, null, null, 1), Azienda(2, null, null, 2, 1), Azienda(3, null, null));
            // No contract type chosen: the contract filter does not apply.
            Assert.Equal(new[] { 1, 2, 3 }, Filtra(model));

            model.ListaContratti.First(x => x.Id == 2).Selezione = true;
            Assert.Equal(new[] { 2 }, Filtra(model));
        }
    }
}
