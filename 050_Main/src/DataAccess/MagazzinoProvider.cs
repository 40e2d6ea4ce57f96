/*
 * Works out the warehouse's current financial year. This is the year after the last closing
 * recorded in record Id 1 of dgmagazzino, so a last closing of N gives N+1. If that record is
 * missing, or its closing year is null or zero, the current calendar year is used.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Main.Model;
using System;
using System.Linq;
using System.Windows;

namespace Main.DataAccess
{
    public class MagazzinoProvider
    {
        public static int GetEsercizioMagazzino()
        {
            int esercizio = 0;
            dgmagazzino mag;

            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                mag = DB.dgmagazzino.FirstOrDefault(x => x.Id == 1);
                if (mag != null)
                    if (!mag.AnnoUltimaChiusura.IsNullOrZero())
                        esercizio = (mag.AnnoUltimaChiusura ?? 0) + 1;
            }
            if (esercizio == 0)
                esercizio = DateTime.Today.Year;

            return esercizio;
        }
    }
}
