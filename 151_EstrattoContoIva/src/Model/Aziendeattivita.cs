/*
 * Holds one activity of a company: its id, byte code, description, optional start and end dates,
 * and the yearly records in ListaEsercizi, which the view model searches by year.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace EstrattoContoIva.Model;

public class Aziendeattivita : ZENRELORModel
{
    public int Id { get; set; }
    public byte Codice { get; set; }
    public string Descrizione { get; set; }
    public DateTime? DataInizioAttivita { get; set; }
    public DateTime? DataFineAttivita { get; set; }
    #region Navigation
    public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; }
    #endregion
}
