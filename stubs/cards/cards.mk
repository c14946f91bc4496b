# Builds the card stand-in libraries into build/ (run by build.sh: make -C stubs/cards -f cards.mk).
CFLAGS = -shared -fPIC -O2 -Wall -pthread
B = build
M114G = sim.c m114g.c $(wildcard mnet.c)
LIBS = $(B)/libM114G_V1_x64.so $(B)/libkernel32.so $(B)/libKernel32.so \
       $(if $(wildcard m114gl.c),$(B)/libPCI_M114GLC_X64.so) $(if $(wildcard m314.c),$(B)/libPCI_M314.so)

all: $(LIBS)
$(B)/libM114G_V1_x64.so: $(M114G) sim.h
	@mkdir -p $(B); $(CC) $(CFLAGS) -o $@ $(M114G) -lm
$(B)/libPCI_M114GLC_X64.so: sim.c m114gl.c sim.h
	@mkdir -p $(B); $(CC) $(CFLAGS) -o $@ sim.c m114gl.c -lm
$(B)/libPCI_M314.so: sim.c m314.c sim.h
	@mkdir -p $(B); $(CC) $(CFLAGS) -o $@ sim.c m314.c -lm
$(B)/libkernel32.so: sim.c kernel32.c sim.h
	@mkdir -p $(B); $(CC) $(CFLAGS) -o $@ sim.c kernel32.c -lm
$(B)/libKernel32.so: $(B)/libkernel32.so
	cp $< $@
clean:
	rm -rf $(B)
.PHONY: all clean
