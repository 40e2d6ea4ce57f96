/*
 * Holds the activity fields that CaricaAttivita fills for the current company: id, code,
 * description and start and end dates.
 */
using Libreria;
using System;

namespace GiornaleBollato.Model
{
    public class Aziendeattivita : ZENRELORModel
    {
        public int Id { get; set; }


        public byte Codice { get; set; }
   
        public string Descrizione { get; set; }

  
        public DateTime? DataInizioAttivita { get; set; }

 
        public DateTime? DataFineAttivita { get; set; }


    }
}
