/*
 * Empty configuration, so matrimonitipieventi follows only EF Core conventions and its model
 * annotations.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class matrimonitipieventi : IEntityTypeConfiguration<Libreria.Model.matrimonitipieventi> {

public void Configure(EntityTypeBuilder<Libreria.Model.matrimonitipieventi> modelBuilder) {
}

}
}
