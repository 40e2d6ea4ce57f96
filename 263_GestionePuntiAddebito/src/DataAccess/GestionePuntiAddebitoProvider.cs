/*
 * Loads lookup data for charge points: the cached printer-role collection, accommodation
 * structures joined with their company and activity codes, and the working date. Each database
 * method opens its own short-lived context and disposes it before returning.
 */
using GestionePuntiAddebito.Model;
using Libreria.DataContext;
using Libreria.GestioneDB;
using Libreria.Model;
using LibreriaHotel.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace GestionePuntiAddebito.DataAccess
{
    public partial class GestionePuntiAddebitoProvider
    {
        /// <summary>
        /// Returned by reference from CaricaStampantiRuoli, so every caller shares this one
        /// collection instance.
        /// </summary>
        ObservableCollection<StampantiRuoli> listastampantiruoli;
        ObservableCollection<Camerieri> listacamerieri;


        public ObservableCollection<StampantiRuoli> CaricaStampantiRuoli()
        {
            return listastampantiruoli;
        }

        public ObservableCollection<Strutturericettive> CaricaStruttureRicettive()
        {
            ObservableCollection<Strutturericettive> lista = new();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Two left joins: a structure whose company has several activities yields one row
                // per activity, and one with no company or activity still yields a row with nulls;
                // ToList runs the query before mapping.
                var queryStruttura = DNROC.strutturericettive
                    .SelectMany(Tsr => DNROC.aziende.Where(z => z.Id == Tsr.IdAzienda).DefaultIfEmpty(),
                                (Tsr, Taziende) => new { Tsr, Taziende })                    
                    .SelectMany(t2 => DNROC.aziendeattivita.Where(z => z.IdAziende == t2.Taziende.Id).DefaultIfEmpty(),
                                (t1, Taziendeatt) => new { t1.Tsr, t1.Taziende, Taziendeatt }).ToList();

                foreach (var row in queryStruttura)
                {
                    Strutturericettive strutturericettive = new Strutturericettive();

                    // Copies the structure's own columns first; company and activity codes are
                    // filled only when the join found a match, otherwise they keep their defaults.
                    GeneralProvider.CopiaProprieta(row.Tsr, strutturericettive);

                    if (row.Taziende != null)
                    {
                        strutturericettive.CodiceAzienda = row.Taziende.Codice;
                    }
                    if (row.Taziendeatt != null)
                    {
                        strutturericettive.CodiceAttivita = row.Taziendeatt.Codice;
                        strutturericettive.IdAttivita = row.Taziendeatt.Id;
                    }
                    lista.Add(strutturericettive);
                }
            }
            return lista;
        }

        public DateTime CaricaDataLavoro()
        {
            // Fallback when the obvitix table has no rows; otherwise the first row's DataLavoro is
            // returned.
            DateTime data = DateTime.Now;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                obvitix g = DNROC.obvitix.FirstOrDefault();
                if (g != null)
                {
                    data = g.DataLavoro;
                }
            }
            return data;
        }


    }
}
