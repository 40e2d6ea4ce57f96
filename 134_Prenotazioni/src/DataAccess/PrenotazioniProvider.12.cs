/*
 * Looks up one customer or supplier by id together with its registry data and returns it as a
 * Prenotazioni model object, with a display description filled in.
 */
using Libreria;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using Prenotazioni.Model;
using System;
using System.Linq;
using static Libreria.GestioneDB;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        internal Clifor GetDatiClifor(int? idClifor)

        {

            ObservableCollection<Clifor> lt = new ObservableCollection<Clifor>();
            using (var dbContext = new LibreriaDBContext())
            {
                // Controllo se esiste....
                var list = from Tclifor in dbContext.clifor
                           join Tanagrafica in dbContext.anagrafica on Tclifor.IdAnagrafica equals Tanagrafica.Id
                           select new { clifor = Tclifor, RagionprineVane = Tanagrafica.RagionprineVane, DescrizioneInterna = Tanagrafica.DescrizioneInterna };


                // The joined query has no id filter of its own, so the match on idClifor is
                // applied here and the first joined row is taken.
                var l = list.FirstOrDefault(z => z.clifor.Id == idClifor);


                Clifor clifor = new Clifor();
                // Entity fields are copied onto a fresh model instance, then the two values read
                // from the registry table are set on it by hand.
                GestioneDB.CopiaProprieta(l.clifor, clifor);
                clifor.RagionprineVane = l.RagionprineVane;
                clifor.DescrizioneInterna = l.DescrizioneInterna;

                // With no internal description, the company name is shown in bridator place, so callers
                // always have display text when a company name exists.
                if (String.IsNullOrEmpty(clifor.DescrizioneInterna)) clifor.DescrizioneInterna = clifor.RagionprineVane;
                return clifor;
            }

        }
    }
}
