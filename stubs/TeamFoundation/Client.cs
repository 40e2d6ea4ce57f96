// Stand-in for the Team Foundation client (Microsoft.TeamFoundation.Client and
// Microsoft.TeamFoundation.VersionControl.Client), whose version-control server cannot be had on
// this machine. A plain stand-in: Authenticate always fails with TeamFoundationServerException, so
// 160_LeggiTF reports that no server answers; the version-control calls behind it fail the same way.
// VersionSpec.ParseSingleSpec parses the date spec for real. Only the members that 160_LeggiTF
// calls are here.
using System;
using System.Collections;
using System.Globalization;
using System.Net;

namespace Microsoft.TeamFoundation
{
    public class TeamFoundationServerException : Exception
    {
        public TeamFoundationServerException(string message) : base(message)
        {
        }
    }
}

namespace Microsoft.TeamFoundation.Client
{
    public class BasicAuthCredential
    {
        public BasicAuthCredential(ICredentials credentials)
        {
            Credentials = credentials;
        }

        internal ICredentials Credentials { get; }
    }

    public class TfsClientCredentials
    {
        public TfsClientCredentials(BasicAuthCredential credential)
        {
            Credential = credential;
        }

        internal BasicAuthCredential Credential { get; }

        public bool AllowInteractive { get; set; }
    }

    public class TfsTeamProjectCollection
    {
        public TfsTeamProjectCollection(Uri uri, TfsClientCredentials credentials)
        {
            Uri = uri;
            Credentials = credentials;
        }

        internal Uri Uri { get; }
        internal TfsClientCredentials Credentials { get; }

        internal static TeamFoundationServerException NessunServer(Uri uri)
        {
            return new TeamFoundationServerException("Team Foundation stand-in: no version-control server answers at " + uri);
        }

        public void Authenticate()
        {
            // This always throws, whereas the Team Foundation client authenticates against the
            // server at the collection's URI; no call made on this stub reaches a server.
            throw NessunServer(Uri);
        }

        public object GetService(Type serviceType)
        {
            if (serviceType == typeof(VersionControl.Client.VersionControlServer))
                return new VersionControl.Client.VersionControlServer(Uri);
            // Any other service type gives null here, while Team Foundation supplies its other
            // services, such as the work-item store.
            return null;
        }
    }
}

namespace Microsoft.TeamFoundation.VersionControl.Client
{
    public enum RecursionType
    {
        None,
        OneLevel,
        Full
    }

    public class VersionControlServer
    {
        private readonly Uri uri;

        internal VersionControlServer(Uri uri)
        {
            this.uri = uri;
        }

        public TeamProject[] GetAllTeamProjects(bool refresh)
        {
            throw Microsoft.TeamFoundation.Client.TfsTeamProjectCollection.NessunServer(uri);
        }

        public IEnumerable QueryHistory(string path, VersionSpec version, int deletionId, RecursionType recursion, string user,
            VersionSpec versionFrom, VersionSpec versionTo, int maxCount, bool includeChanges, bool slotMode)
        {
            throw Microsoft.TeamFoundation.Client.TfsTeamProjectCollection.NessunServer(uri);
        }
    }

    public class TeamProject
    {
        public string Name { get; internal set; }
    }

    public class Changeset
    {
        public Change[] Changes { get; internal set; }
    }

    public class Change
    {
        public Item Item { get; internal set; }
    }

    public class Item
    {
        public string ServerItem { get; internal set; }
        public DateTime CheckinDate { get; internal set; }
    }

    public abstract class VersionSpec
    {
        public static VersionSpec Latest { get; } = new LatestVersionSpec();

        /// <summary>
        /// "T" is the latest version and "D" followed by a date is the version at that date, as
        /// in "D2024-03-15T10:30".
        /// </summary>
        public static VersionSpec ParseSingleSpec(string versionSpec, string user)
        {
            // Only "T" and "D" specs are read here; a changeset, label or workspace spec, which
            // Team Foundation also parses, throws ArgumentException.
            if (versionSpec == "T")
                return Latest;
            if (versionSpec.StartsWith("D"))
                return new DateVersionSpec(DateTime.Parse(versionSpec.Substring(1), CultureInfo.InvariantCulture));
            throw new ArgumentException("Version spec not valid: " + versionSpec);
        }
    }

    public sealed class LatestVersionSpec : VersionSpec
    {
    }

    public sealed class DateVersionSpec : VersionSpec
    {
        public DateVersionSpec(DateTime date)
        {
            Date = date;
        }

        public DateTime Date { get; }
    }
}
