Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FindToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FindReplaceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents LookupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DomainToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IPAddressToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IMEIToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IMSIToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RegistrationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PhoneToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EmailToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UsernameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MACAddressToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CombToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LinkToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AbuseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EventToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SecureDNSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NameServerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RDAPToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NoticesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewWindowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchInMapsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GoogleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AppleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents YandexToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ArcgisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EarthEngineToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SentinelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolforgeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FlickrToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PastvuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZoomEarthToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PeakFinderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WikiMapiaToolStripMenuItem As ToolStripMenuItem
End Class
