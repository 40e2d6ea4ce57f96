using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Diagnostics.CodeAnalysis;
using System.Linq;
using System.Linq.Expressions;
using Libreria;
using Libreria.DataContext;
using Libreria.DataContext.LibreriaModel;
using Libreria.Model;
using LibreriaPaghe.DataAccess;

namespace Edilizia.DataAccess;

public partial class EdiliziaProvider
{
    /// <summary>
    /// Removes every worker record of one body for one month and year, with bridator linked site,
    /// sickness and pension-recovery rows, in a single save. Returns true without saving when
    /// nothing matches.
    /// </summary>
    private bool cancellazionedati(int idente, int mese, int anno)
    {
        using (var mydb = new LibreriaDBContext())
        {
            //Prelevo informazioni tabella principale.
            var datientepaga = mydb.datiedililavoratore;
            //Preleva i parametri primari.
            var ris = (from x in datientepaga where x.IdEnte == idente && x.Mese == mese && x.Anno == anno select new { IDLavoratoreCantiere = x.datiedililavorocantiere.Select(x => x.Id), IDMalattira = x.datiedilimalattia.Select(x => x.Id), IDRecuperi = x.datiedilirecupprevcompl.Select(x => x.Id), IDLavoratore = x.Id }).ToList();
            if (ris.Count == 0) return true;//Se sono vuoti allore è tutto ok
            foreach (var lavoratore in ris)
            {
                // Child rows are removed before their worker so that the whole set goes out in one
                // SaveChanges call.
                foreach (var idcantiere in lavoratore.IDLavoratoreCantiere)
                {
                    //Eseguo la cancellazione del datiedililavorocantiere collegato ad altri.
                    mydb.Remove(mydb.datiedililavorocantiere.First(x => x.Id == idcantiere));
                }
                foreach (var idmalattia in lavoratore.IDMalattira)
                {
                    //Eseguo la cancellazione del datiedilimalattia collegato ad altri.
                    mydb.Remove(mydb.datiedilimalattia.First(x => x.Id == idmalattia));
                }
                foreach (var idrec in lavoratore.IDRecuperi)
                {
                    //Eseguo la cancellazione del datiedilirecupprevcompl collegato ad altri.
                    mydb.Remove(mydb.datiedilirecupprevcompl.First(x => x.Id == idrec));
                }
                //Eseguo la cancellazione dei dipendenti.
                mydb.Remove(mydb.datiedililavoratore.FirstOrDefault(x => x.Id == (lavoratore.IDLavoratore)));
            }
            // Nothing is written until this call, so a failure here leaves none of the removals
            // applied.
            return GestioneDB.Salvadati(mydb);//Salvo le modifiche
        }
    }

    /// <summary>
    /// Returns the contribution with the latest start date on or before the given date, or null
    /// when no row has started yet.
    /// </summary>
    private decimal? GetContributoPrevedi(int idlivello, DateTime decorrenza)
    {
        decimal? ris = null;
        using (var mydb = new LibreriaDBContext())
        {
            // Sorting newest first makes First() pick the rate in force on that date.
            var prevedi = new ObservableCollection<ctrprevedi>((from x in mydb.ctrprevedi where x.IdLivello == idlivello && x.Decorrenza <= decorrenza orderby x.Decorrenza descending select x));
            if (prevedi != null && prevedi.Count > 0) ris = prevedi.First().Valore;
            return ris;
        }
    }
}
