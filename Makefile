# make test: builds the program, the stand-ins in stubs/ and the tests, and runs the tests.
# make run: starts the program under Mono with stubs/ first on PATH and LD_LIBRARY_PATH.
BIN := src/bin/Debug/net48
NUGET_PACKAGES ?= $(HOME)/.nuget/packages
STUBS := PATH="$(CURDIR)/stubs:$$PATH" LD_LIBRARY_PATH="$(CURDIR)/stubs"

test: stubs/libshell32.so stubs/libuser32.so
	dotnet build tests
	HOME=$$(mktemp -d) $(STUBS) timeout 600 xvfb-run -a mono \
	  $(NUGET_PACKAGES)/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe tests/bin/Debug/net48/GameZButton.Tests.dll -parallel none

# Mono names a process after the runtime binary, so the program runs in a copy of it named
# GameZButton: Main's check for another running copy then finds it, as it does on Windows.
run: stubs/libshell32.so stubs/libuser32.so
	dotnet build src
	[ -e $(BIN)/GameZButton ] || cp "$$(readlink -f "$$(command -v mono)")" $(BIN)/GameZButton
	$(STUBS) $(BIN)/GameZButton $(BIN)/GameZButton.exe

stubs/libshell32.so: stubs/shell32.c
	gcc -shared -fPIC -o $@ $< -lpthread

stubs/libuser32.so: stubs/user32.c
	gcc -shared -fPIC -o $@ $< -lX11 -lXi

.PHONY: test run
