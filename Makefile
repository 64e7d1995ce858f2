# make: builds Cynotor, its tests and the Windows stand-ins in stubs/.
# make test: all of that, then the tests under Xvfb, in a fresh HOME so that Mono's file dialog
# opens no folder remembered from an earlier run. make run: starts Cynotor on the display.
STUBS := $(CURDIR)/stubs
CYNOTOR_STUBS ?= /tmp/cynotor-stubs
XUNIT = $(shell dotnet nuget locals global-packages -l | sed -n 's/^global-packages: //p')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe

all: $(STUBS)/libwinmm.so $(STUBS)/libuser32.so $(STUBS)/libshell32.so
	dotnet build tests/Cynotor.Tests.vbproj

$(STUBS)/lib%.so: $(STUBS)/%.c $(STUBS)/stubs.h
	gcc -shared -fPIC -Wall -o $@ $<

test: all
	export CYNOTOR_STUBS=$$(mktemp -d) HOME=$$(mktemp -d) LD_LIBRARY_PATH=$(STUBS) && \
	xvfb-run -a mono $(XUNIT) tests/bin/Debug/net48/Cynotor.Tests.dll -noshadow

run: all
	mkdir -p $(CYNOTOR_STUBS)
	cd src/bin/Debug/net48 && CYNOTOR_STUBS=$(CYNOTOR_STUBS) LD_LIBRARY_PATH=$(STUBS) mono Cynotor.exe

.PHONY: all test run
