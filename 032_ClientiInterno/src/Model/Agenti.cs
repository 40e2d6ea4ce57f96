/*
 * Stores an agent as a numeric Codice with a Descrizione, plus its linked client rows held as a
 * list of AgentiClifor.
 */
using System.Collections.Generic;

namespace ClientiInterno.Model
{
    public class Agenti
    {
        public int Id { get; set; }

        public int Codice { get; set; }

        public string Descrizione { get; set; }

        public List<AgentiClifor> ListaClienti { get; set; }
    }
}
