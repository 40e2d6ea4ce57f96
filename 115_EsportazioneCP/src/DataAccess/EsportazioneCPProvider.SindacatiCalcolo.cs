/*
 * Reads one company's payroll records through LibreriaDBContext and turns them into lists for
 * export: union deduction settings, relationships with incentives, cumulative incentive amounts
 * paid, per-relationship "decontribuzione SUD" totals, and 730 data for a year. Every method opens
 * and disposes its own context and fully materialises its results before returning, so the methods
 * share no state and can be called in any order.
 */
using System;
using System.Data;
using System.Linq;
using System.Collections.ObjectModel;
using Libreria;
using Libreria.Model;
using Libreria.DataContext;
using EsportazioneCP.Model;

namespace EsportazioneCP.DataAccess
{
   public partial class EsportazioneCPProvider
   {
      #region SINDACATI CALCOLO
      /// <summary>
      /// Produces one SindacatiCalcolo per relationship that has a union profile, copying the
      /// profile's IdSindacato as Codice and deriving the other fields from TipoCalcolo.
      /// </summary>
      internal ObservableCollection<SindacatiCalcolo> CaricaSindacatiCalcoli(int idazienda)
      {
         ObservableCollection<SindacatiCalcolo> oc = new ObservableCollection<SindacatiCalcolo>();

         using (LibreriaDBContext dnroc = new LibreriaDBContext())
         {
            var query = from Trapp in dnroc.rapportilavoro
                        where Trapp.IdAzienda == idazienda && Trapp.IdProfiloSindacato != null
                        select new
                        {
                           matricola = Trapp.ProgressivoAssunzione,
                           profilo = Trapp.sindacatiprofili
                        };
            foreach (var item in query)
            {
               SindacatiCalcolo sc = new SindacatiCalcolo();
               sc.Matricola = item.matricola;
               sc.Codice = item.profilo.IdSindacato;
               // TipoCalcolo 0 gives a fixed Importo, 1–4 a Percentuale with Modalita "N", and 7–9
               // a Percentuale with Modalita "+". Any other value (5, 6, above 9) leaves only
               // Matricola and Codice set.
               if (item.profilo.TipoCalcolo == 0)
                  sc.Importo = item.profilo.Valore;
               else if (item.profilo.TipoCalcolo >= 1 && item.profilo.TipoCalcolo <= 4)
               {
                  sc.Percentuale = item.profilo.Valore;
                  sc.Modalita = "N";
               }
               else if (item.profilo.TipoCalcolo >= 7 && item.profilo.TipoCalcolo <= 9)
               {
                  sc.Percentuale = item.profilo.Valore;
                  sc.Modalita = "+";
                  sc.swElemento1 = true;
                  // swElemento1 is set for 7, 8 and 9, but swElemento2 only for 7 and 8.
                  if (item.profilo.TipoCalcolo != 9)
                     sc.swElemento2 = true;
               }

               oc.Add(sc);
            }
         }
         #endregion
         return oc;
      }

   #region INCENTIVI
   /// <summary>
   /// Keeps relationships where at least one of IncentivoTipo or IncentivoTipo2 is non-empty.
   /// </summary>
   internal ObservableCollection<rapportilavoro> CaricaIncentivi(int idazienda)
      {
         using (LibreriaDBContext dnroc = new LibreriaDBContext())
         {
            var query = from Trapp in dnroc.rapportilavoro
                        where Trapp.IdAzienda == idazienda && (!string.IsNullOrEmpty(Trapp.IncentivoTipo) || !String.IsNullOrEmpty(Trapp.IncentivoTipo2))
                        select Trapp;
            // The collection constructor enumerates the query here, inside the using block, before
            // the context is disposed.
            return new ObservableCollection<rapportilavoro>(query);
         }
      }

      /// <summary>
      /// Adds current plus arrears amounts over every incentive row for this relationship and code
      /// with AnnoMese up to and including almese. It returns 0 when no row matches.
      /// </summary>
      internal decimal CaricaIncentivoErogato(int idrapporto, string codiceincentivo, int almese)
      {
         decimal ret = 0;
         using (LibreriaDBContext dnroc = new LibreriaDBContext())
         {
            var query = from Tinc in dnroc.rapportilavoroincentivi
                        where Tinc.IdRapportoLavoro == idrapporto && Tinc.Codice == codiceincentivo && Tinc.AnnoMese<=almese
                        select Tinc;
            foreach (var item in query)
            {
               ret+= FunzioniNumeriche.ToDecimal(item.ImportoCorrente) + FunzioniNumeriche.ToDecimal(item.ImportoArretrati);
            }
         }
         return ret;
      }
      #endregion

   #region DECONTRIBUZIONE SUD
      internal ObservableCollection<rapportilavoro> CaricaDecontribuzioneSUD(int idazienda,int anno, int mese)
      {
         // The range covers January up to the month before mese, e.g. anno 2023, mese 5 gives
         // 202301..202304. With mese 1, meseal is 202300, below mesedal, so nothing is selected.
         int mesedal = anno * 100 + 1;
         int meseal = anno * 100 + (mese-1);
         using (LibreriaDBContext dnroc = new LibreriaDBContext())
         {
            // ToList runs the query once, so the grouping below works on in-memory rows.
            var query = (dnroc.cedolinipiede.Where(Tpiede => Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                           Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal &&
                           Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal &&
                                   Tpiede.DecontribuzioneSUD != null &&
                                   Tpiede.DecontribuzioneSUD != 0).OrderBy(Tpiede => Tpiede.Id)).Select(Tpiede => 
                                   new { rapporto = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro, importo = Tpiede.DecontribuzioneSUD }).ToList();

            ObservableCollection<rapportilavoro> retocr = new ObservableCollection<rapportilavoro>();

            // Rows are merged per ProgressivoAssunzione and IdAzienda. The first relationship
            // entity seen for a key becomes the entry that collects the amounts.
            foreach(var item in query.OrderBy(o=>o.rapporto.ProgressivoAssunzione))
            {
               if(!FunzioniNumeriche.IsNullOrZero(item.importo))
               {
                  var rapp = retocr.FirstOrDefault(o => o.ProgressivoAssunzione == item.rapporto.ProgressivoAssunzione && o.IdAzienda == item.rapporto.IdAzienda);
                  if(rapp==null)
                  {
                     rapp = item.rapporto;
                     // The entity itself is returned, so its ImportoExtra is reset before
                     // accumulation starts. Otherwise a previous value would be added to the sum.
                     rapp.ImportoExtra = null;
                     retocr.Add(rapp);   
                  }

            	   rapp.ImportoExtra=FunzioniNumeriche.AggiungiValore(rapp.ImportoExtra,item.importo);
               }
            }


            return retocr;
         }
      }
   #endregion

   #region DATI730
      internal ObservableCollection<Dati730> CaricaDati730(int idazienda, int anno)
      {
          ObservableCollection<Dati730> dati730 = new ObservableCollection<Dati730>();

          using (var DNROC = new LibreriaDBContext())
          {
              // All caaf rows are loaded once so the IdCaaf lookup in the loop runs in memory.
              var listacaaf = DNROC.caaf.ToList();

              var mat730 = from Trapp in DNROC.rapportilavoro
                           where Trapp.IdAzienda == idazienda && (Trapp.DataLicenziamento == null || ((DateTime)Trapp.DataLicenziamento).Year >= anno)
                           select new
                           {
                               matricola = Trapp.ProgressivoAssunzione,
                               dati730 = (from x in DNROC.rapportilavoro730 where x.IdAnagrafica == Trapp.IdAnagrafica && x.Anno == anno select x).FirstOrDefault()
                           };

              foreach (var item in mat730)
              {
                  if (item.dati730 != null)
                  {
                      Dati730 dato = new Dati730();
                      GestioneDB.CopiaProprieta<rapportilavoro730, Dati730>(item.dati730, dato);
                      dato.Matricola = item.matricola;
                      if (dato.IdCaaf != null)
                          dato.IdCaaf = (listacaaf.FirstOrDefault(x => x.Id == dato.IdCaaf)).NumeroAlbo;
                      dati730.Add(dato);
                  }
              }
          }
          return dati730;
      }
   #endregion
   }


}
