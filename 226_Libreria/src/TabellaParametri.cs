/*
 * Stores objects of any type as rows of one parameter table. Id, Codice and Descrizione go to
 * their own columns, and properties whose first attribute is OrdineClasse are written by its
 * Valore position into a single pipe-delimited Valori string under a TipoTabella key.
 * AggiornaTabella builds that string, inserts or updates the row, and writes the resulting Id back
 * into the object. Both LetturaTabella overloads load rows, by Id or by TipoTabella, and rebuild
 * objects through LetturaDatiTabella, which splits Valori and converts each slot back to its
 * property type. CancellaTabella removes a row by Id, and each call opens and disposes its own
 * LibreriaDBContext.
 */
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Reflection;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;

namespace Libreria
{
    public static class TabellaParametri
    {
        public static Boolean AggiornaTabella<T>(T origine, String tipotabella)
        {

            int id = 0;
            string codice = string.Empty;
            string descrizione = string.Empty;
            string valori = string.Empty;

            // The array has 999 slots, so OrdineClasse.Valore must fall in 0–998; slots never
            // assigned stay null and concatenate as empty text.
            string[] arrdati = new string[999];
            int posizione = 0;
            int maxposizione = 0;

            foreach (PropertyInfo prop in origine.GetType().GetProperties())
            {


                // Names are matched case-insensitively; the four skipped names are never
                // serialized, and any other property reaches the attribute check below.
                switch (prop.Name.ToLower())
                {
                    case "id":
                        id = Convert.ToInt32(origine.GetType().GetProperty("Id").GetValue(origine, null));
                        continue;
                    case "codice":
                        // A null Codice or Descrizione makes ToString throw here, because no null
                        // check is done for these two.
                        codice = origine.GetType().GetProperty("Codice").GetValue(origine, null).ToString();
                        continue;
                    case "descrizione":
                        descrizione = origine.GetType().GetProperty("Descrizione").GetValue(origine, null).ToString();
                        continue;

                    case "error":
                    case "item":
                    case "isvalid":
                    case "isduplicate":
                        continue;


                }

                // Only the first custom attribute is looked at; a property whose first attribute
                // is something other than OrdineClasse is not written.
                if (prop.GetCustomAttributes(true).FirstOrDefault() != null)
                {
                    OrdineClasse ordine = prop.GetCustomAttributes(true).First() as OrdineClasse;

                    if (ordine != null)
                    {
                        // Two properties with the same Valore share one slot, and whichever comes
                        // later in reflection order overwrites the other.
                        posizione = ordine.Valore;

                        // A null value leaves bridator slot empty, so that field comes back as an empty
                        // string between delimiters.
                        if (origine.GetType().GetProperty(prop.Name).GetValue(origine, null) != null)
                            arrdati[posizione] = origine.GetType().GetProperty(prop.Name).GetValue(origine, null).ToString();

                        if (posizione > maxposizione)
                            maxposizione = posizione;


                    }
                }

            }

            // Every slot up to the highest position gets a trailing pipe, e.g. "A" at 0 and "5" at
            // 2 give "A||5|"; with no attributed property the result is "|".
            for (int i = 0; i <= maxposizione; i++)
                valori = valori + arrdati[i] + "|";


            Boolean conferma = true;

            using (Libreria.DataContext.LibreriaDBContext dataContext = new Libreria.DataContext.LibreriaDBContext())
            {
                tabellaparametri recitem = null;

                // An Id of 0 means a new row; any other Id must exist, since First throws when
                // nothing matches.
                if (id == 0)
                    recitem = new tabellaparametri();
                else
                    recitem = dataContext.tabellaparametri.First(z => z.Id == id);

                recitem.TipoTabella = tipotabella;
                recitem.Codice = codice;
                recitem.Descrizione = descrizione;
                recitem.Valori = valori;

                if (id == 0)
                    dataContext.tabellaparametri.Add(recitem);

                // The value returned by GestioneDB.Salvadati becomes the method result; the Id
                // write-back below runs whether or not it succeeded.
                conferma = GestioneDB.Salvadati(dataContext);


                if (conferma)
                {
                    // If the entity still reports Id 0 after a successful save, it is removed and
                    // added again, each step saved directly with SaveChanges.
                    if (recitem.Id == 0)
                    {
                        dataContext.tabellaparametri.Remove(recitem);
                        dataContext.SaveChanges();

                        dataContext.tabellaparametri.Add(recitem);
                        dataContext.SaveChanges();

                    }
                }

                // Copying the key back means a second AggiornaTabella call on the same object
                // updates the row instead of inserting another; origine must expose a settable Id.
                origine.GetType().GetProperty("Id").SetValue(origine, recitem.Id, null);
            }



            return conferma;

        }

        public static void LetturaTabella<T>(int id, T destinazione)
        {

            using (Libreria.DataContext.LibreriaDBContext dataContext = new Libreria.DataContext.LibreriaDBContext())
            {

                // First throws if no row has this Id, so the caller gets an exception rather than
                // an untouched destinazione.
                tabellaparametri recitem = dataContext.tabellaparametri.First(z => z.Id == id);

                LetturaDatiTabella<T>(recitem, destinazione);

            }
        }

        /// <summary>
        /// tipodestinazione is used only for its runtime type to build a List of that type; each
        /// row produces a new instance of T, so T needs a parameterless constructor.
        /// </summary>
        public static ObservableCollection<T> LetturaTabella<T>(String tipotabella, T tipodestinazione)
        {

            Type genericListType = typeof(List<>);
            Type constructedListType = tipodestinazione.GetType();
            Type finalListType = genericListType.MakeGenericType(constructedListType);


            object recitem = (System.Activator.CreateInstance(finalListType));
            var MethodInfo = recitem.GetType().GetMethod("Add");


            using (Libreria.DataContext.LibreriaDBContext dataContext = new Libreria.DataContext.LibreriaDBContext())
            {

                foreach (tabellaparametri recdati in dataContext.tabellaparametri.Where(x => x.TipoTabella == tipotabella))
                {

                    object destinazione = Activator.CreateInstance(typeof(T));
                    LetturaDatiTabella(recdati, destinazione);
                    MethodInfo.Invoke(recitem, new object[] { destinazione });

                }
            }

            // When no row has the given tipotabella the loop adds nothing and an empty collection
            // is returned.
            ObservableCollection<T> Items = new ObservableCollection<T>(recitem as System.Collections.Generic.IEnumerable<T>);

            return Items;


        }


        private static void LetturaDatiTabella<T>(tabellaparametri recitem, T destinazione)
        {
            // Because the writer ends with a pipe, splitting yields one extra empty element:
            // "A||5|" becomes "A", "", "5", "".
            string[] valori = recitem.Valori.Split('|'); int posizione = 0;

            foreach (PropertyInfo prop in destinazione.GetType().GetProperties())
            {

                switch (prop.Name.ToLower())
                {
                    case "id":
                        destinazione.GetType().GetProperty(prop.Name).SetValue(destinazione, recitem.Id);
                        continue;
                    case "codice":
                        destinazione.GetType().GetProperty(prop.Name).SetValue(destinazione, recitem.Codice);
                        continue;
                    case "descrizione":
                        destinazione.GetType().GetProperty(prop.Name).SetValue(destinazione, recitem.Descrizione);
                        continue;
                    case "tipotabella":
                        destinazione.GetType().GetProperty(prop.Name).SetValue(destinazione, recitem.TipoTabella);
                        continue;
                    case "error":
                    case "item":
                    case "isvalid":
                    case "isduplicate":
                        continue;



                }


                if (prop.GetCustomAttributes(true).FirstOrDefault(x => x.GetType().Name == "OrdineClasse") != null)
                {

                    OrdineClasse ordine = prop.GetCustomAttributes(true).First() as OrdineClasse;

                    posizione = ordine.Valore;

                    // Positions at or beyond the last element are skipped and the property keeps
                    // its value; with four elements, only positions 0–2 are read.
                    if (posizione >= valori.Count() - 1) continue;

                    string tipo = prop.PropertyType.Name.ToLower();
                    string content = valori[posizione];

                    // Matching on the full name also catches nullable forms, because Nullable`1
                    // includes the inner type name in bridator full name.
                    if (prop.PropertyType.FullName.ToLower().Contains("int32")) tipo = "int32";
                    if (prop.PropertyType.FullName.ToLower().Contains("int16")) tipo = "int16";
                    if (prop.PropertyType.FullName.ToLower().Contains("timespan")) tipo = "timespan";

                    // Empty or whitespace content leaves numeric and TimeSpan properties
                    // unchanged; Convert.ToDecimal uses the current culture for parsing.
                    switch (tipo)
                    {
                        case "int16":
                            if (!String.IsNullOrWhiteSpace(content))
                            {
                                Int16 valore = Convert.ToInt16(content);
                                destinazione.GetType().GetProperty(prop.Name).SetValue(destinazione, valore);
                            }
                            continue;
                        case "int32":
                            if (!String.IsNullOrWhiteSpace(content))
                            {
                                int valore = Convert.ToInt32(content);
                                destinazione.GetType().GetProperty(prop.Name).SetValue(destinazione, valore);
                            }
                            continue;
                        case "decimal":
                            if (!String.IsNullOrWhiteSpace(content))
                            {
                                decimal valore = Convert.ToDecimal(content);
                                destinazione.GetType().GetProperty(prop.Name).SetValue(destinazione, valore);
                            }
                            continue;
                        case "timespan":
                            if (!String.IsNullOrWhiteSpace(content))
                            {
                                TimeSpan valore = TimeSpan.Parse(content);
                                destinazione.GetType().GetProperty(prop.Name).SetValue(destinazione, valore);
                            }
                            continue;
                        case "boolean":

                            // Only the exact text "False" gives false; any other content,
                            // including an empty slot, sets true.
                            Boolean valore_bool = true;
                            if (content == "False") valore_bool = false;
                            destinazione.GetType().GetProperty(prop.Name).SetValue(destinazione, valore_bool);
                            continue;


                    }

                    // Types not handled above receive the raw text, so this works for string
                    // properties and SetValue throws for any other incompatible type.
                    destinazione.GetType().GetProperty(prop.Name).SetValue(destinazione, content);

                }



            }
        }

        /// <summary>
        /// A missing Id is not an error: nothing is removed and the result of Salvadati is still
        /// returned.
        /// </summary>
        public static Boolean CancellaTabella(int id)
        {

            using (Libreria.DataContext.LibreriaDBContext dataContext = new Libreria.DataContext.LibreriaDBContext())
            {
                tabellaparametri recitem = dataContext.tabellaparametri.FirstOrDefault(z => z.Id == id);

                if (recitem != null)
                    dataContext.tabellaparametri.Remove(recitem);

                return GestioneDB.Salvadati(dataContext);


            }

        }

      


    }
}
