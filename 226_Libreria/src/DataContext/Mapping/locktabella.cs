/*
 * Gives locktabella a composite primary key, so a row is identified only by all five columns
 * together.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class locktabella : IEntityTypeConfiguration<Libreria.Model.locktabella> {

public void Configure(EntityTypeBuilder<Libreria.Model.locktabella> modelBuilder) {

// The listed order becomes the key's column order.
modelBuilder.HasKey(z => new { z.NomeDataBase, z.NomeTerminale, z.NomeTabella, z.IDRecord, z.LicenzaUso});

}

}
}
