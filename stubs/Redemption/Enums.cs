// Stand-in for the Redemption MAPI library and the Exchange organization it reaches (not a defect):
// the enumerations its callers use, with only the members they use.
namespace Redemption
{
    /// <summary>Kind of a message store in a session.</summary>
    public enum TxStoreKind
    {
        skPrimaryExchangeMailbox = 3,
        skDelegateExchangeMailbox = 4,
        skPublicFolders = 5
    }

    /// <summary>The standard default-folder numbers (the "type" attribute of a Folder in the organization file).</summary>
    public enum rdoDefaultFolders
    {
        olFolderSentMail = 5,
        olFolderInbox = 6,
        olFolderCalendar = 9,
        olFolderContacts = 10,
        olFolderJournal = 11,
        olFolderNotes = 12,
        olFolderTasks = 13
    }

    /// <summary>Folder permission roles: sums of the right bits an RDOACE exposes as flags.</summary>
    public enum rdoAccessRights
    {
        ROLE_OWNER = 2043,
        ROLE_PUBLISH_EDITOR = 1275,
        ROLE_EDITOR = 1147,
        ROLE_PUBLISH_AUTHOR = 1179,
        ROLE_AUTHOR = 1051,
        ROLE_NONEDITING_AUTHOR = 1043,
        ROLE_REVIEWER = 1025,
        ROLE_CONTRIBUTOR = 1026,
        ROLE_NONE = 1024
    }
}
