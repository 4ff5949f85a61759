' Stand-in for the BASS sound library: the BASSWASAPI namespace that built files import; they call none of it.
Namespace Un4seen.BassWasapi
End Namespace
