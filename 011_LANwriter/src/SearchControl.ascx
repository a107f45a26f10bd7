<%@ Control Language="C#" AutoEventWireup="false" Inherits="LANwriter.SearchControl" %>
