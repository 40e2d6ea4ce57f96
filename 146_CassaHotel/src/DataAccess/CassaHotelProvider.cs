/*
 * Builds in-memory caches of departments, services, payment types, VAT codes and clients, all read
 * once from a single LibreriaDBContext in the constructor. Each database row is copied into a
 * model object with CopiaProprieta. CaricaServizi and CaricaReparti then work only on these cached
 * lists and do not query the database again, so data changed later in the database is not seen by
 * this instance.
 */
using CassaHotel.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {
        private ObservableCollection<Reparti> listareparti;
        private ObservableCollection<Servizi> listaservizi;
        private ObservableCollection<Codiciiva> listacodiciiva;
        private ObservableCollection<Tipiincassi> listatipiincasso;
        private ObservableCollection<Clifor> listaclifor;
        public CassaHotelProvider()
        {
            listaclifor = new ObservableCollection<Clifor>();
            listareparti = new ObservableCollection<Reparti>();
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var item in DNROC.reparti)
                {
                    var reparti = new Reparti();
                    Libreria.GestioneDB.CopiaProprieta(item, reparti);
                    listareparti.Add(reparti);
                }
                // The sort builds a new collection and replaces the field, so it has to happen
                // before any caller can get the old instance.
                listareparti = new ObservableCollection<Reparti>(listareparti.OrderBy(o => o.Descrizione));
                listaservizi = new ObservableCollection<Servizi>();
                // The outer ToList loads every service with bridator department links before the copy
                // loop runs.
                var oottt = DNROC.articoli.Where(Tarticoli => Tarticoli.htlTipoServizio != null)
                    .Select(Tarticoli => new
                    {
                        articoli = Tarticoli,
                        servizireparti = DNROC.servizireparti.Where(z => z.IdServizio == Tarticoli.Id).ToList()
                    })
                    .ToList();
                foreach (var item in oottt)
                {
                    var servizi = new Servizi();
                    Libreria.GestioneDB.CopiaProprieta(item.articoli, servizi);
                    servizi.Reparti = new ObservableCollection<Servizireparti>();
                    if (item.servizireparti != null)
                    {
                        foreach (var item2 in item.servizireparti)
                        {
                            var servizir = new Servizireparti();
                            Libreria.GestioneDB.CopiaProprieta(item2, servizir);
                            servizi.Reparti.Add(servizir);
                        }
                    }
                    // A service is kept if its type is "A" or it has at least one department link.
                    // For example, a type "B" service with no links is dropped here and can never
                    // be returned by CaricaServizi.
                    if (item.articoli.htlTipoServizio == "A" || servizi.Reparti.Count() != 0)
                        listaservizi.Add(servizi);
                }
                listatipiincasso = new ObservableCollection<Tipiincassi>();
                // The ordering runs in the database query, so payment types arrive already sorted
                // by Descrizione. VAT codes below keep whatever order the database returns.
                foreach (var item in DNROC.tipiincassi.OrderBy(z => z.Descrizione))
                {
                    var listatipiincassoelemento = new Tipiincassi();
                    Libreria.GestioneDB.CopiaProprieta(item, listatipiincassoelemento);
                    listatipiincasso.Add(listatipiincassoelemento);
                }
                listacodiciiva = new ObservableCollection<Codiciiva>();
                foreach (var item in DNROC.codiciiva)
                {
                    var codiciiva = new Codiciiva();
                    Libreria.GestioneDB.CopiaProprieta(item, codiciiva);
                    listacodiciiva.Add(codiciiva);
                }
                var risultato =
                       from item in DNROC.clifor
                       select new Clifor()
                       {
                           Id = item.Id,
                           Codice = item.Codice,
                           RagionprineVane = item.anagrafica.RagionprineVane,
                           htlTipoCliente = item.htlTipoCliente,
                           htlswDocumentoRF = item.htlswDocumentoRF,
                           EsenzioneIva = item.EsenzioneIva,
                           IdAnagrafica = item.IdAnagrafica,
                           swSplitPayment = item.swSplitPayment,
                           htlIdTipiIncassi = item.htlIdTipiIncassi,
                           htlAccomodationCode = item.htlAccomodationCode,
                           htlSapVendorNumber = item.htlSapVendorNumber,
                           htlswInvoiceJet2 = item.htlswInvoiceJet2,
                           htlTipoInvoiceJet2 = item.htlTipoInvoiceJet2,
                           IdRappresentanteFiscale = item.IdRappresentanteFiscale,
                           Anagrafica = new GestioneAnagrafica.Model.Anagrafica()
                           {
                               Id = item.anagrafica.Id,
                               RagionprineVane = item.anagrafica.RagionprineVane,
                               PartitaIva = item.anagrafica.PartitaIva,
                           }
                       };
                listaclifor = new ObservableCollection<Clifor>(risultato);
            }
        }

        /// <summary>
        /// Returns a new collection holding the same Servizi objects. Type "A" services always
        /// pass. Any other service passes only if one of its links has IdStrutturaRicettiva equal
        /// to idstruttura. With idstruttura 3, a service linked to structures 1 and 3 passes, while
        /// one linked only to 1 does not.
        /// </summary>
        internal ObservableCollection<Servizi> CaricaServizi(int idstruttura)
        {
            return new ObservableCollection<Servizi>(listaservizi.Where(x => x.htlTipoServizio == "A" || x.Reparti.Count(y => y.IdStrutturaRicettiva == idstruttura) != 0));
        }

        /// <summary>
        /// Returns the cached collection itself, so adding or removing items through the result
        /// changes what later calls return.
        /// </summary>
        internal ObservableCollection<Reparti> CaricaReparti()
        {
           return listareparti;
        }
    }
}
