<%@ Page Language="C#" %>
<%-- For the tests only: test.sh copies it into the site. Sets what the job pages read from the session
     (session.Name=text, list.Name=a|b as an ArrayList, users.Name=a|b as SetupUsers named a and b) and
     from application state (app.Name=text, under AppKey + Name + SessionID); show=Name writes a session value. --%>
<script runat="server">
    public class NamedUser : LANwriter.SetupUser
    {
        public string Name;
        public override string ToString() { return Name; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        foreach (string key in Request.QueryString.AllKeys)
        {
            string value = Request.QueryString[key], name = key.Substring(key.IndexOf('.') + 1);
            if (key.StartsWith("session.")) Session[name] = value;
            else if (key.StartsWith("app.")) Application[LANwriter.Globals.SessionInfo.AppKey() + name + Session.SessionID] = value;
            else if (key.StartsWith("list.")) Session[name] = new ArrayList(value.Split('|'));
            else if (key.StartsWith("users.")) Session[name] = new ArrayList(Array.ConvertAll(value.Split('|'), n => new NamedUser { Name = n }));
            else if (key == "show") Response.Write(Session[value] is ArrayList ? string.Join("|", ((ArrayList)Session[value]).ToArray()) : Session[value]);
        }
    }
</script>
