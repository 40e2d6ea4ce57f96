/*
 * Program entry: selection flag, Id, assembly name, folder and the swQuery flag.
 */
namespace GestioneCopie.Model;

public class Programmi {
public bool Selezione { get; set; }
public int Id { get; set; }
public string NomeAssembly { get; set; }
public string Cartella { get; set; }
public bool swQuery { get; set; }
}
