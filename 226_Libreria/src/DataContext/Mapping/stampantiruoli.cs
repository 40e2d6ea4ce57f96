/*
 * Configures how EF Core maps stampantiruoli. Each row is linked many-to-one to stampanti,
 * risorse, gruppimerce and articoli through their own foreign keys. It is also the principal for
 * documentimagazzino rows. Every relationship names its navigations on both ends.
 */
using Microsoft.EntityFrameworkCore;
using System.Diagnostics.CodeAnalysis;
using Microsoft.EntityFrameworkCore.Internal;
using Microsoft.EntityFrameworkCore.ChangeTracking;

namespace Libreria.DataContext.Mapping
{
	using Microsoft.EntityFrameworkCore;
	using Microsoft.EntityFrameworkCore.Metadata.Builders;
	using Libreria.Model;

    public class stampantiruoli : IEntityTypeConfiguration<Libreria.Model.stampantiruoli>
    {
        /// <summary>
        /// The stampanti relationship repeats, from this side, the one declared in the stampanti
        /// configuration. The navigations and IdStampante key match, so EF builds a single
        /// relationship.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.stampantiruoli> modelBuilder)
        {
			// Relationships
            modelBuilder
                .HasOne<Libreria.Model.stampanti>(z => z.stampanti)
                .WithMany(z => z.stampantiruoli)
                .HasForeignKey(z => z.IdStampante);

            modelBuilder
                .HasOne<Libreria.Model.risorse>(z => z.risorse)
                .WithMany(z => z.stampantiruoli)
                .HasForeignKey(z => z.IdRisorsa);

            modelBuilder
                .HasOne<Libreria.Model.gruppimerce>(z => z.gruppimerce)
                .WithMany(z => z.stampantiruoli)
                .HasForeignKey(z => z.IdGruppoMerceologico);

            modelBuilder
                .HasOne<Libreria.Model.articoli>(z => z.articoli)
                .WithMany(z => z.stampantiruoli)
                .HasForeignKey(z => z.IdArticolo);

            // Here documentimagazzino rows refer to a stampantiruoli row through
            // IdRegistratoreCassa, a foreign key whose name does not follow the Id-plus-entity
            // pattern used by the other keys.
            modelBuilder
                .HasMany<Libreria.Model.documentimagazzino>(z => z.documentimagazzino)
                .WithOne(z => z.stampantiruoli)
                .HasForeignKey(z => z.IdRegistratoreCassa);
        }
    }
}
