/*
 * Exercises 002's directory helpers, GetEmail and ADSIUtil, against a live LDAP server holding a
 * fixed set of entries. Root binds an ADSIUtil to the domain root, which every list and search
 * needs first. The last test shows what each call returns, and what it appends to Errors, when
 * that step is skipped or the base does not exist.
 */
using System.Linq;
using ASPNet_App;
using Xunit;

// Look-ups of 002 against the domain lanwriter.test, served by hosts/ldap.sh from stubs/ldap/data.ldif.
public class DirectoryTests
{
	const string Domain = "lanwriter.test";

	static ADSIUtil Root()
	{
		ADSIUtil util = new ADSIUtil();
		util.Initialize("LDAP://" + Domain);
		return util;
	}

	[Fact]
	public void GetEmailReadsTheNamesAndMailOfAUser()
	{
		GetEmail email = new GetEmail();
		Assert.Equal("John", email.GetFName("jdoe", Domain));
		// The login differs in case from the other calls, so the look-up must match user names
		// without regard to case.
		Assert.Equal("Doe", email.GetLName("JDoe", Domain));
		Assert.Equal("john.doe@lanwriter.test", email.GetMail("jdoe", Domain));
		Assert.Equal("John Doe", email.GetFullName("jdoe", Domain));
		Assert.Equal("", email.GetMail("nobody", Domain));
	}

	[Fact]
	public void FilterCharactersInALoginMatchLiterally()
	{
		GetEmail email = new GetEmail();
		// This login holds *, ( and ), which a search filter reads as wildcard and grouping unless
		// escaped; the literal entry is found, and j* matches nothing although a user's login
		// starts with j.
		Assert.Equal("lab.desk@lanwriter.test", email.GetMail("lab*(desk)", Domain));
		Assert.Equal("", email.GetMail("j*", Domain));
	}

	[Fact]
	public void ListsFillUsersAndGroupsFromTheirProperties()
	{
		ADSIUtil util = Root();
		ADSIUser john = util.GetUsersList().Cast<ADSIUser>().Single(u => u.Emailid == "john.doe@lanwriter.test");
		Assert.Equal(new[] { "John Doe", "Doe, John", "John", "Q", "Doe", "20260102030405Z" },
			new[] { john.LoginID, john.DisplayName, john.FirstName, john.MiddleName, john.LastName, john.CreationDate });
		// The seeded data holds three users, so the count fails if an entry is lost or listed
		// twice.
		Assert.Equal(3, util.GetUsersList().Count);

		ADSIGroup group = (ADSIGroup)Assert.Single(util.GetGroupsList());
		Assert.Equal(new[] { "Approvers", "Approvers", "Approve burning requests", "cn=Approvers,ou=Users,dc=lanwriter,dc=test", "20260203040506Z" },
			new[] { group.CN, group.Name, group.Description, group.DistinguishedName, group.LastChangeDate });
		Assert.Equal("", util.Errors);
	}

	[Fact]
	public void UserSchemaHoldsEachPropertyWithItsType()
	{
		ADSIUtil util = Root();
		var doc = util.GetUserSchema("asmith");
		// The schema is XML with one element per property under adsi_object, each with its value's
		// .NET type name in a type attribute.
		Assert.Equal("System.String", doc.SelectSingleNode("/adsi_object/samaccountname/@type").Value);
		Assert.Equal("ann.smith@lanwriter.test", doc.SelectSingleNode("/adsi_object/mail").InnerText);
		Assert.Null(util.GetUserSchema("nobody"));
	}

	[Fact]
	public void FindUserByNameGivesTheInitialisedUserOrNull()
	{
		ADSIUtil util = Root();
		ADSIUser user = util.FindUserByName("asmith");
		Assert.Equal("Ann Smith", user.LoginID);
		Assert.Equal("ann.smith@lanwriter.test", user.Emailid);
		Assert.NotNull(user.GetProperties());
		// A wildcard name finds nothing, because the name is matched literally.
		Assert.Null(util.FindUserByName("a*"));
	}

	[Fact]
	public void LookUpsWithoutARootOrOnAMissingBaseReportErrors()
	{
		ADSIUtil util = new ADSIUtil();
		Assert.Empty(util.GetUsersList());
		Assert.Null(util.FindUserByName("jdoe"));
		Assert.Equal("", util.GetUserEmail("jdoe"));
		// Each of the three calls appends the same message to Errors with no separator, so the
		// text is that message three times.
		Assert.Equal("Root Node not initializes" + "Root Node not initializes" + "Root Node not initializes", util.Errors);

		ADSIUtil missing = new ADSIUtil();
		missing.Initialize("LDAP://" + Domain + "/dc=nowhere,dc=test");
		// A base that does not exist makes GetGroupsList give null rather than an empty list, with
		// the failure's text in Errors.
		Assert.Null(missing.GetGroupsList());
		Assert.NotEqual("", missing.Errors);
	}
}
