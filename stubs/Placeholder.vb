' Stand-ins: placeholder so the library builds while its folders are empty.
Friend Module StubsPlaceholder
End Module
