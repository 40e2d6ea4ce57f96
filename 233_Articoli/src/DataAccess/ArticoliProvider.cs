using Articoli.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneFiltriRicerca;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Libreria.MVVM;
using System.Security.Principal;
using GestioneAnagrafica.ViewModel;
using GestioneAnagrafica.Model;
using Libreria.GestioneRiferimenti;
using Libreria.Classi;
using Libreria._02_SQLUtility;
using System.Windows;
using LibreriaModelStampe.Collections;
using System.Windows.Controls;
using System.Windows.Media;
using GestioneAnagrafica.Classi;
using LibreriaModelStampe;
using GestioneAnagrafica.Main;
using Libreria.Tabelle;

namespace Articoli.DataAccess
{
    public partial class ArticoliProvider
    {
        ObservableCollection<Tabelle> ListaColori = new ObservableCollection<Tabelle>();
        public ArticoliProvider()
        {
        }

        /// <summary>
        /// Builds the current company's item list for display, optionally sorted by code or
        /// description.
        /// </summary>
        internal ObservableCollection<ListaArticoli> GetListaArticoli(string ordinamento)
        {
            ObservableCollection<ListaArticoli> ListaArticoli = new ObservableCollection<ListaArticoli>();
            LibreriaDBContext DNROC = new LibreriaDBContext();
            try
            {
                #region Articoli
                // The inner join on unitamisure drops any item whose IdUnitaMisura has no matching
                // unit of measure, so such items never reach the list.
                var ArticoliQuery = from Tarticoli in DNROC.articoli
                                    join um in DNROC.unitamisure on Tarticoli.IdUnitaMisura equals um.Id
                                    where Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente && (Tarticoli.htlTipoServizio == null || Tarticoli.htlTipoServizio != "A")
                                    select new
                                    {
                                        Tarticoli.Id,
                                        Tarticoli.Codice,
                                        Tarticoli.IdProduttore,
                                        Tarticoli.Descrizione,
                                        Produttore = Tarticoli.IdProduttore == null ? null : DNROC.produttori.First(x => x.Id == Tarticoli.IdProduttore).Codice,
                                        Tarticoli.IdGruppoMerce,
                                        Tarticoli.CodiceIva,
                                        Tarticoli.TipoArticolo,
                                        Tarticoli.htlTipoServizio,
                                        UnitaMisura = um.Codice,
                                        Tarticoli.DataFineUtilizzo,
                                        Tarticoli.swMaterialeInvenduto,
                                        Tarticoli.Immagine
                                    };

                #region Articoli
                // ToList runs the query before the context is disposed in the finally block below.
                var querData = ArticoliQuery.ToList();

                foreach (var d in querData)
                {
                    ListaArticoli TArticoli = new ListaArticoli();
                    TArticoli.Id = d.Id;
                    TArticoli.Codice = d.Codice;
                    TArticoli.IdProduttore = d.IdProduttore;
                    TArticoli.Descrizione = d.Descrizione;
                    TArticoli.Produttore = d.Produttore;
                    TArticoli.IdGruppoMerce = d.IdGruppoMerce;
                    TArticoli.CodiceIva = d.CodiceIva;
                    TArticoli.TipoArticolo = d.TipoArticolo;
                    TArticoli.htlTipoServizio = d.htlTipoServizio;
                    TArticoli.UnitaMisura = d.UnitaMisura;
                    TArticoli.DataFineUtilizzo = d.DataFineUtilizzo;
                    TArticoli.Immagine = d.Immagine;
                    TArticoli.swMaterialeInvenduto = d.swMaterialeInvenduto;
                    // Items with a DataFineUtilizzo that is neither null nor zero are no longer in
                    // use and are shown in red; all others stay black.
                    TArticoli.ColoreFineUtilizzoBack = Brushes.Black;
                    if (!TArticoli.DataFineUtilizzo.IsNullOrZero())
                        TArticoli.ColoreFineUtilizzoBack = Brushes.Red;
                    // The image indicator is shown only when the item has a non-empty Immagine
                    // value.
                    TArticoli.swVisibileImmagine = Visibility.Hidden;
                    if (!String.IsNullOrEmpty(TArticoli.Immagine))
                        TArticoli.swVisibileImmagine = Visibility.Visible;

                    ListaArticoli.Add(TArticoli);
                }
                #endregion Articoli
                #endregion Articoli
            }
            finally
            {
                if (DNROC != null) DNROC.Dispose();
            }

            // Sorting is skipped once the list reaches 100000 items, so large catalogues come back
            // in database order whatever ordinamento asks for.
            if (ListaArticoli.Count() < 100000)
            {
                // Only "C" (by code) and "D" (by description) reorder the list; any other value,
                // including null, leaves the database order.
                switch (ordinamento)
                {
                    case "C":
                        ListaArticoli = new ObservableCollection<ListaArticoli>(ListaArticoli.OrderBy(c => c.Codice));
                        break;
                    case "D":
                        ListaArticoli = new ObservableCollection<ListaArticoli>(ListaArticoli.OrderBy(c => c.Descrizione));
                        break;
                }
            }

            return ListaArticoli;

        }
    }
}
