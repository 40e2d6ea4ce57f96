/*
 * Registers logoperazioni with an empty configuration, so its key, columns and links come from EF
 * Core conventions and model annotations.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class logoperazioni : IEntityTypeConfiguration<Libreria.Model.logoperazioni> {

public void Configure(EntityTypeBuilder<Libreria.Model.logoperazioni> modelBuilder) {
}

}
}
