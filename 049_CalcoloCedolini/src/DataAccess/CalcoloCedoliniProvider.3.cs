using CalcoloCedolini.Model;
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.Helpers;
using Libreria.Model;
using LibreriaPaghe.Helpers;
using LibreriaPaghe.Models;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Interop;


namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Loads the run types for a period, creating an ordinary run first if none matches the
        /// derived fiscal and certification months and the calendar flag. The result holds copies
        /// of the saved rows, not the tracked entities.
        /// </summary>
        public ObservableCollection<CalcoloCedolini.Model.Cedolinitipi> CaricaCedolinitipi(int mese, int anno, string criteriocassa, bool? swcalendariosfasato)
        {
            int mesecompetenza = anno * 100 + mese;
            ObservableCollection<CalcoloCedolini.Model.Cedolinitipi> cedolinitipicollection = new ObservableCollection<CalcoloCedolini.Model.Cedolinitipi>();
            cedolinitipicollection.Clear();

            using (LibreriaDBContext cedolinitipidata = new LibreriaDBContext())
            {

                // December rolls over to January of the next year, so 2024/12 gives 202501 rather
                // than 202413.
                var meseSuccessivo = mese + 1;
                var annoSuccessivo = anno;
                if (meseSuccessivo > 12)
                {
                    meseSuccessivo = 1;
                    annoSuccessivo++;
                }
                int mesesuccessivo = annoSuccessivo * 100 + meseSuccessivo;

                var mesecertificazione = 0;
                var mesefiscale = 0;
                // "C" and "N" move the fiscal month to the next month, but only "C" moves the
                // certification month too. Any other value, including null, keeps both on the
                // accrual month.
                if (criteriocassa == "C" || criteriocassa == "N")
                    mesefiscale = mesesuccessivo; else
                    mesefiscale = mesecompetenza;

                if (criteriocassa == "C")
                    mesecertificazione = mesesuccessivo;
                else
                    mesecertificazione = mesecompetenza;

                var cedolinitipicollectiondata = new ObservableCollection<Libreria.Model.cedolinitipi>(cedolinitipidata.cedolinitipi.Where(x => x.MeseCompetenza == mesecompetenza));

                // A null flag on either side counts as false, so a stored null matches a requested
                // false and the reverse.
                if (cedolinitipicollectiondata.Count(x => x.MeseCertificazione == mesecertificazione && x.MeseFiscale == mesefiscale && ((x.swCalendarioSfasato == true && swcalendariosfasato == true) ||
                    ((x.swCalendarioSfasato == false || x.swCalendarioSfasato == null) && (swcalendariosfasato == false || swcalendariosfasato == null)))) == 0)
                {
                    var cedolinitipodata = new Libreria.Model.cedolinitipi();
                    cedolinitipodata.Descrizione = InfoGlobali.DescrizioneMese(mese, anno).ToUpper();
                    cedolinitipodata.MeseCompetenza = mesecompetenza;
                    cedolinitipodata.MeseFiscale = mesefiscale;
                    cedolinitipodata.MeseCertificazione = mesecertificazione;
                    cedolinitipodata.Tipo = "O";
                    cedolinitipodata.swCalendarioSfasato = swcalendariosfasato;
                    cedolinitipidata.Add(cedolinitipodata);
                    // Saved before being added to the list, so the returned run already exists in
                    // the database.
                    GestioneDB.Salvadati(cedolinitipidata);
                    cedolinitipicollectiondata.Add(cedolinitipodata);
                }
                foreach (var cedolinitipodata in cedolinitipicollectiondata)
                {
                    var cedolinitipo = new CalcoloCedolini.Model.Cedolinitipi();
                    GestioneDB.CopiaProprieta(cedolinitipodata, cedolinitipo);
                    cedolinitipicollection.Add(cedolinitipo);
                }
            }
            return cedolinitipicollection;
        }

    }

}
