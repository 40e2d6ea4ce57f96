/*
 * Carries employment relationships across an extraordinary company operation: it finds the ceding
 * company's relationships that ended the day before the operation, and for each worker that also
 * has a relationship in the current company it calls ImportaDatiAnnuali to bring the annual data
 * across. Everything runs in one LibreriaDBContext opened for the method's span.
 */
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Libreria.Pagination;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.ChangeTracking;
using RapportiLavoro.Classes;
using System;
using System.Linq;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        
        /// <summary>
        /// idAttivitaCedente names an aziendeattivita row whose IdAziende becomes the ceding
        /// company; Anno is passed on to ImportaDatiAnnuali, and the query's annual-data projection
        /// reads Anno - 1.
        /// </summary>
        internal void OperazioniStraordinarieBis(int? idAttivitaCedente, int idAziendaCorrente, int IdAttivitaDestinazione, int Anno, DateTime DataOperazione)
        {


            // A relationship counts as transferred only when bridator DataLicenziamento is exactly this
            // day, e.g. an operation on 1 July matches terminations dated 30 June.
            DateTime datarif = DataOperazione.AddDays(-1);

            using (var DNROC = new LibreriaDBContext())
            {
                // The ceding activity must exist, because IdAziende is read straight from the
                // FirstOrDefault result.
                var idaziendacedente = DNROC.aziendeattivita.FirstOrDefault(x => x.Id == idAttivitaCedente).IdAziende;


                //1.	Trova le anagrafiche cessate e trovo il suo id;
                var rapporti = DNROC.rapportilavoro.Where(rapporti => rapporti.DataAssunzione <= DataOperazione && rapporti.IdAzienda == idaziendacedente && rapporti.DataLicenziamento != null && rapporti.DataLicenziamento == datarif && rapporti.ProgressivoAssunzione == 2003).Select(rapporti => new
                {
                    rapporti,
                    varianti = rapporti.rapportilavorovarianti,
                    datiannuali = rapporti.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == (Anno - 1)),
                    incentivi = rapporti.rapportilavoroincentivi.FirstOrDefault(),
                    ratei = rapporti.rapportilavororatei.Where(x => x.Situazione == "A"),
                    valoripaga = rapporti.rapportilavorovarianti.OrderByDescending(x => x.Decorrenza).Where(x => x.IdAziendeAttivita == idAttivitaCedente).FirstOrDefault().valoripaga.ToList(),
                    dati730 = DNROC.rapportilavoro730.Where(dati730 => dati730.IdAnagrafica== rapporti.IdAnagrafica && dati730.IdAzienda==idaziendacedente).ToList(),
                    rapportienti = rapporti.rapportilavorovarianti.OrderByDescending(x => x.Decorrenza).Where(x => x.IdAziendeAttivita == idAttivitaCedente).FirstOrDefault().rapportipelrelixnti,
                }).ToList();


                // Of each projected item, the loop reads only the relationship's IdAnagrafica.
                foreach (var item in rapporti)
                {
                    // The match is by worker only: the first relationship of that person in the
                    // current company, whatever its dates.
                    var rapporto = DNROC.rapportilavoro.FirstOrDefault(x => x.IdAzienda == idAziendaCorrente && x.IdAnagrafica == item.rapporti.IdAnagrafica);
                    // Convert.ToInt16 throws OverflowException when idAziendaCorrente is above
                    // 32767. If no match is found, the worker id goes to the console and
                    // processing continues.
                    if (rapporto != null)
                        ImportaDatiAnnuali(Convert.ToInt16(idAziendaCorrente), idaziendacedente, Anno, rapporto.IdAnagrafica, rapporto.Id, true, true);
                    else
                        Console.WriteLine(item.rapporti.IdAnagrafica.ToString() + "non trovato");
                }

            }




        }

    }
}
