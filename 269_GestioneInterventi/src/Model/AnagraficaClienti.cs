/*
 * Plain holder for a customer's licence number, description, business name and phone numbers.
 */
using Libreria;

namespace GestioneInterventi.Model;

public class AnagraficaClienti
{
    public int LicenzaUso { get; set; }
    public string Descrizione { get; set; }
    public string RagionprineVane { get; set; }
    public string NumeriTelefono { get; set; }
}
