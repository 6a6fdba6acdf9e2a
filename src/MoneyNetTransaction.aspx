A marker file of the precompiled site: the page itself is ASP.moneynettransaction_aspx in bin/App.dll.
