/*
 * User record holding a code, a description and the current group name.
 */
namespace GestioneCopie.Model;

public class Utenti
{
    public string Codice { get; set; }
    public string Descrizione { get; set; }
    public string GruppoCorrente { get; set; }
}
