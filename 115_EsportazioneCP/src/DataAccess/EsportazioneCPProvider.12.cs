using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using EsportazioneCP.DataAccess.Model;
using EsportazioneCP.Model;
using GestioneAnagrafica.BusinessObject;
using Libreria.DataContext;
using Libreria.Model;
using Libreria.Utility;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using static GestioneAnagrafica.BusinessObject.ImpacchettamentoVociStipendiali;

namespace EsportazioneCP.DataAccess
{
    public class EsportazioneCPProvider
    {



        internal ObservableCollection<Familiari> CaricaFamiliari(int idazienda, int anno, int mese)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Dependents come from the yearly data whose AnnoDecorrenza equals anno exactly.
                var query = from Trapp in DNROC.rapportilavoro
                            where Trapp.IdAzienda == idazienda
                            select new
                            {
                                rapporto = Trapp,
                                familiari = (from Tana in DNROC.anagraficacarichi
                                             where Tana.anagraficadatiannuali.IdAnagrafica == Trapp.IdAnagrafica
                                               && Tana.anagraficadatiannuali.AnnoDecorrenza == anno

                                             select new
                                             {
                                                 parentela = Tana.anagraficafamiliari.Tipo,
                                                 codicefiscale = Tana.anagraficafamiliari.anagrafica_IdAnagraficaFamiliare.CodiceFiscale,
                                                 percentuale = Tana.CaricoFiscale,
                                                 swInabile = Tana.anagraficafamiliari.anagrafica_IdAnagraficaFamiliare.swInabile
                                             }
                                    ).ToList()
                            };

                var source = query.ToList();
                ObservableCollection<Familiari> result = new ObservableCollection<Familiari>();


                foreach (var item in source)
                {
                    if (item.familiari != null)
                    {
                        // Employees with no dependents for the year get no record.
                        if (item.familiari.Count() != 0)
                        {
                            // A company may have several employment relationships with the same
                            // ProgressivoAssunzione. They share one record, and a later
                            // relationship overwrites the slots written by an earlier one.
                            EsportazioneCP.Model.Familiari record = result.FirstOrDefault(x => x.Matricola == item.rapporto.ProgressivoAssunzione);
                            if (record == null)
                            {
                                record = new EsportazioneCP.Model.Familiari() { Matricola = item.rapporto.ProgressivoAssunzione };
                                result.Add(record);

                            }

                            var coniuge = item.familiari.FirstOrDefault(x => x.parentela == "C");
                            if (coniuge != null)
                            {
                                record.CodiceFiscale01 = coniuge.codicefiscale;
                                record.Parentela01 = "1";
                                if (coniuge.swInabile.GetValueOrDefault()) record.Parentela01 = "3";

                                // The same burden percentage is repeated for every month up to
                                // mese, e.g. with mese = 3, months 1 to 3 get the value and later
                                // months are left unchanged.
                                for (int i = 0; i < mese; i++)
                                    record.Percentuale01[i] = (int)Libreria.FunzioniNumeriche.ToDecimal(coniuge.percentuale);
                            }

                            var figlio = item.familiari.FirstOrDefault(x => x.parentela == "F");
                            if (figlio != null)
                            {
                                record.CodiceFiscale02 = figlio.codicefiscale;
                                record.Parentela02 = "1";
                                if (figlio.swInabile.GetValueOrDefault()) record.Parentela02 = "3";

                                for (int i = 0; i < mese; i++)
                                    record.Percentuale02[i] = (int)Libreria.FunzioniNumeriche.ToDecimal(figlio.percentuale);
                            }


                            int index = 2;
                            // Slots 01 and 02 are fixed for the spouse and the first child, so
                            // other relatives start at slot 03. Every non-spouse whose tax code
                            // differs from slot 02 gets a slot, including later children.
                            foreach (var altriparenti in item.familiari.Where(x => x.parentela != "C" && x.codicefiscale != record.CodiceFiscale02))
                            {
                                index++;
                                // Properties are found by name with a two-digit suffix, e.g. index
                                // 3 gives "CodiceFiscale03". If there are more relatives than
                                // numbered properties, GetProperty returns null and this line
                                // throws.
                                record.GetType().GetProperty("CodiceFiscale" + index.ToString("00")).SetValue(record, altriparenti.codicefiscale, null);

                                string parentela = "1";
                                // Kinship code: "1" for a child, "2" for any other relative, and
                                // "3" for a disabled person whatever the kinship.
                                if (altriparenti.parentela != "F") parentela = "2";
                                if (altriparenti.swInabile.GetValueOrDefault()) parentela = "3";
                                record.GetType().GetProperty("Parentela" + index.ToString("00")).SetValue(record, parentela, null);

                                // The percentage array is filled in place, so it is not assigned
                                // back. If it is missing, the slot keeps bridator tax code and kinship
                                // but gets no monthly values.
                                int[] percentuale = record.GetType().GetProperty("Percentuale" + index.ToString("00")).GetValue(record, null) as int[];
                                // Only months 1 to mese are filled, one entry per month. The
                                // arrays must hold at least mese elements.
                                for (int i = 0; i < mese; i++)
                                {
                                    if (percentuale != null)
                                        percentuale[i] = (int)Libreria.FunzioniNumeriche.ToDecimal(altriparenti.percentuale);
                                }

                            }


                        }
                    }
                }

                return result;
            }
        }


    }



}
