<%@ Application Language="C#" Inherits="LANwriter.Global" %>
