/*
 * Makes matrimonieventi the hub of the event tables: an event points to a strutturericettive row,
 * a risorse row, two anagrafica rows and a canali row. It is the parent of cassa, cassaacconti,
 * matrimonicontatti, matrimoniaddebiti, matrimonimenu, matrimoniannotazioni and storicomatrimoni
 * rows, each keyed by IdEvento. Several of these child types configure the same link from their
 * own side, so both ends must keep matching navigations and key. Three price columns get fixed
 * decimal precision.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.Xml.Serialization;

namespace Libreria.DataContext.Mapping {
public class matrimonieventi : IEntityTypeConfiguration<Libreria.Model.matrimonieventi> {

public void Configure(EntityTypeBuilder<Libreria.Model.matrimonieventi> modelBuilder) {

modelBuilder.HasOne<Libreria.Model.strutturericettive>(z => z.strutturericettive)
.WithMany(z => z.matrimonieventi)
.HasForeignKey(z => z.IdStruttura);

// The risorse link uses IdSala as its key, as it does in matrimonicontatti.
modelBuilder.HasOne<Libreria.Model.risorse>(z => z.risorse)
.WithMany(z => z.matrimonieventi)
.HasForeignKey(z => z.IdSala);

modelBuilder.HasOne<Libreria.Model.anagrafica>(z => z.anagrafica)
.WithMany(z => z.matrimonieventi)
.HasForeignKey(z => z.IdCommittente1);

// The second committente link needs suffixed navigations on both ends; reusing anagrafica and
// matrimonieventi would merge it with the IdCommittente1 link.
modelBuilder.HasOne<Libreria.Model.anagrafica>(z => z.anagrafica_IdCommittente2)
.WithMany(z => z.matrimonieventi_IdCommittente2)
.HasForeignKey(z => z.IdCommittente2);

modelBuilder.HasOne<Libreria.Model.canali>(z => z.canali)
.WithMany(z => z.matrimonieventi)
.HasForeignKey(z => z.IdCanale);

modelBuilder.HasMany<Libreria.Model.cassa>(z => z.cassa)
.WithOne(z => z.matrimonieventi)
.HasForeignKey(z => z.IdEvento);

modelBuilder.HasMany<Libreria.Model.cassaacconti>(z => z.cassaacconti)
.WithOne(z => z.matrimonieventi)
.HasForeignKey(z => z.IdEvento);

// Same relationship as the IdEvento link in the matrimonicontatti configuration.
modelBuilder.HasMany<Libreria.Model.matrimonicontatti>(z => z.matrimonicontatti)
.WithOne(z => z.matrimonieventi)
.HasForeignKey(z => z.IdEvento);

modelBuilder.HasMany<Libreria.Model.matrimoniaddebiti>(z => z.matrimoniaddebiti)
.WithOne(z => z.matrimonieventi)
.HasForeignKey(z => z.IdEvento);

modelBuilder.HasMany<Libreria.Model.matrimonimenu>(z => z.matrimonimenu)
.WithOne(z => z.matrimonieventi)
.HasForeignKey(z => z.IdEvento);

modelBuilder.HasMany<Libreria.Model.matrimoniannotazioni>(z => z.matrimoniannotazioni)
.WithOne(z => z.matrimonieventi)
.HasForeignKey(z => z.IdEvento);

modelBuilder.HasMany<Libreria.Model.storicomatrimoni>(z => z.storicomatrimoni)
.WithOne(z => z.matrimonieventi)
.HasForeignKey(z => z.IdEvento);

// PrezzoAdulti and PrezzoBambini each hold up to 99999.99.
modelBuilder.Property(x => x.PrezzoAdulti).HasPrecision(7, 2);

modelBuilder.Property(x => x.PrezzoBambini).HasPrecision(7, 2);

// Sconto is wider, holding up to 9999999.99.
modelBuilder.Property(x => x.Sconto).HasPrecision(9, 2);

}

}
}
