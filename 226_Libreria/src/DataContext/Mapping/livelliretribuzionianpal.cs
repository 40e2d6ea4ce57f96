/*
 * Sets only the stored decimal precision of two amounts; no keys or relationships are configured.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class livelliretribuzionianpal : IEntityTypeConfiguration<Libreria.Model.livelliretribuzionianpal> {

public void Configure(EntityTypeBuilder<Libreria.Model.livelliretribuzionianpal> modelBuilder) {

// Precision 5, scale 2 holds values up to 999.99.
modelBuilder.Property(x => x.DivisoreOrario).HasPrecision(5, 2);

// Precision 8, scale 2 holds values up to 999999.99.
modelBuilder.Property(x => x.LordoMensile).HasPrecision(8, 2);

}

}
}
