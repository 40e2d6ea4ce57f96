/*
 * Plain data holder with a nullable short LicenzaUso and two string fields, without logic.
 */
namespace GestioneCopie.Model;

public class Cliente {
public short? LicenzaUso { get; set; }
public string NomeCliente { get; set; }
public string RagionprineVane { get; set; }
}
