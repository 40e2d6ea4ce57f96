extern alias ParteVettori;

using System.Reflection;
using System.Runtime.CompilerServices;
using ParteVettori::Vettori.VVModel;
using Vettore = ParteVettori::Vettori.Model.Vettori;

namespace Magazzino.Tests
{
    /// <summary>
    /// The carriers (173): the search that filters the list by name. The view model's constructor
    /// reads the database and setting the filter fetches WPF's view, so the filter's text is set in
    /// its field and the filter called as the view calls it.
    /// </summary>
    public class VettoriTests
    {
        private static bool Filtra(string filtro, Vettore vettore)
        {
            var model = (VettoriVVM)RuntimeHelpers.GetUninitializedObject(typeof(VettoriVVM));
            typeof(VettoriVVM).GetField("filtroschedacontabile", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, filtro);
            return (bool)typeof(VettoriVVM).GetMethod("ListaVettoriViewFiltro", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, new object[] { vettore });
        }

        [Fact]
        public void Filtro_per_parte_del_nome_senza_maiuscole()
        {
            var vettore = new Vettore { Id = 1, Descrizione = "Trasporti Rossi" };
            Assert.True(Filtra("tra", vettore));
            Assert.True(Filtra("ROSSI", vettore));
            Assert.False(Filtra("bianchi", vettore));
            Assert.True(Filtra("", vettore));
            Assert.True(Filtra(null, vettore));
            Assert.False(Filtra(null, null));
        }
    }
}
