using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
/// <summary>
/// Relationships to the contract and to the tables keyed by IdLivello are declared here. The side
/// that also names this link in bridator own mapping must use the same navigations and key, or EF Core
/// builds a second relationship.
/// </summary>
public class livelli : IEntityTypeConfiguration<Libreria.Model.livelli> {

public void Configure(EntityTypeBuilder<Libreria.Model.livelli> modelBuilder) {

modelBuilder.HasOne<Libreria.Model.contratti>(z => z.contratti)
.WithMany(z => z.livelli)
.HasForeignKey(z => z.IdContratto);

modelBuilder.HasMany<Libreria.Model.livellielementi>(z => z.livellielementi)
.WithOne(z => z.livelli)
.HasForeignKey(z => z.IdLivello);

modelBuilder.HasMany<Libreria.Model.valoripaga>(z => z.valoripaga)
.WithOne(z => z.livelli)
.HasForeignKey(z => z.IdLivello);

modelBuilder.HasMany<Libreria.Model.rapportilavorovarianti>(z => z.rapportilavorovarianti)
.WithOne(z => z.livelli)
.HasForeignKey(z => z.IdLivello);

modelBuilder.HasMany<Libreria.Model.apprendistatodecorrenze>(z => z.apprendistatodecorrenze)
.WithOne(z => z.livelli)
.HasForeignKey(z => z.IdLivello);

modelBuilder.HasMany<Libreria.Model.apprendistatovalori>(z => z.apprendistatovalori)
.WithOne(z => z.livelli)
.HasForeignKey(z => z.IdLivello);

modelBuilder.HasMany<Libreria.Model.ctrprevedi>(z => z.ctrprevedi)
.WithOne(z => z.livelli)
.HasForeignKey(z => z.IdLivello);

// Precision 5,2 allows at most 999.99. A larger value is outside what the column can hold.
modelBuilder.Property(x => x.ImportoScatto).HasPrecision(5, 2);

}

}
}
