/*
 * Sector record with an id, a description of up to 40 characters and a type code of up to 2, each
 * setter storing then notifying.
 */
using Libreria;

namespace CalcoliMensili.Model;

public class Settori : ZENRELORModel
{
    private int id;
    private string descrizione;
    private string tipo;

    public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
    [LunghezzaMax(40)]
    public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
    [LunghezzaMax(2)]
    public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }
}
