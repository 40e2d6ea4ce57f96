/*
 * Builds the dated contact entries shown by the date bar. It reads contacts that have an event,
 * ordered by contact date, and keeps only those whose state is flagged for the bar. Each kept
 * contact gets a description text built from its state, event type and linked anagrafica records.
 * Every call opens its own LibreriaDBContext and queries the database again.
 */
using System.Data;
using Libreria.DataContext;
using System.Xml.Serialization;
using System.Windows;
using Libreria.Model;
using System;
using Libreria;
using Controlli;
using MatrimoniDateContatti.Model;

namespace MatrimoniDateContatti.DataAccess
{
    public class MatrimoniDateContattiProvider
    {
        public MatrimoniDateContattiProvider()
        {
           
        }

        /// <summary>
        /// Returns an empty list, not null, when no contact passes the filters, and keeps the
        /// DataContatto order of the query.
        /// </summary>
        public List<Contatto> GetDateContatti()
        {
            List<Contatto> contatti= new List < Contatto >();
            using (var db= new LibreriaDBContext())
            {
                var matrimonistatiprovider = new MatrimoniStati.DataAccess.MatrimoniStatiProvider();
                // States are matched in memory below by Codice, so a contact whose Stato has no
                // matching state is dropped.
                var stati= matrimonistatiprovider.CaricaStati();

                // All event types are loaded once, so each contact's type is looked up in memory
                // rather than by bridator own query.
                var lista = new List<matrimonitipieventi>(from tipi in db.matrimonitipieventi
                                                          select tipi);
                var q= db.matrimonicontatti.Where(contatti=>contatti.IdEvento!=null).OrderBy(contatti=>contatti.DataContatto);

                // The loop runs inside the using block, so the context is still open while the
                // anagrafica navigation properties are read.
                foreach (var item in q.ToList())
                {
                    Contatto contatto= new Contatto();
                    contatto.Data = item.DataContatto;

                    var stato= stati.FirstOrDefault(x => x.Codice == item.Stato);
                    if (stato!=null && stato.swMostraSuBarra)
                    {
                        // Example: state description S, event type description T and one linked
                        // anagrafica named N give "S T N " plus a newline. An unknown event type
                        // gives "S  " followed by the names, and a blank TipoEvento leaves only S.
                        System.Text.StringBuilder stringBuilder= new System.Text.StringBuilder(stato?.Descrizione??string.Empty);
                        // contatto is brand new, so bridator Descrizione is always empty and the else
                        // branch never runs.
                        if (string.IsNullOrWhiteSpace(contatto.Descrizione))
                        {
                            if (!string.IsNullOrWhiteSpace(item.TipoEvento))
                            {
                                var item2 = lista.FirstOrDefault(x => x.Codice == item.TipoEvento);
                                stringBuilder.Append(" " + (item2 != null ? item2.Descrizione + " " : " "));

                                if (item.anagrafica != null)
                                    stringBuilder.Append(item.anagrafica.RagionprineVane + " ");

                                if (item.anagrafica_IdAnagrafica2 != null)
                                    stringBuilder.Append(item.anagrafica_IdAnagrafica2.RagionprineVane + " ");

                            }
                        }
                        else
                        {
                            stringBuilder.Append(" " + contatto.Descrizione);
                        }
                        stringBuilder.Append(Environment.NewLine);
                        contatto.Descrizione = stringBuilder.ToString();

                        contatti.Add(contatto);
                    }
                }
                return contatti;
            }
        }
    }   
}
